Imports System.Convert
Imports System.Management
Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Windows.Forms
Imports Kozai_UserMath
Imports Microsoft.Win32
Imports System.Net.Mail


''' <summary>
''' Decides whether the program may run on this machine by checking a companion library, the network
''' adapter the license is bound to, and two encrypted registry markers. UserCheckRight drives
''' everything: it challenges RUser with a randomly picked Request entry and compares the answer to
''' the Reply entry at the same index, checks the program name, then asks GetUsrCode whether a local
''' adapter matches the user codes. The CheckRegS and MakeRegS pairs use the same key paths and
''' value names, so a marker written by MakeRegS1 is what CheckRegS1 later decrypts. Messages follow
''' the English flag.
''' </summary>
Module UserRightCheck
    Public RUser As RightUser

    ''' <summary>
    ''' Request and Reply are paired by index; only indexes 1 to 10 are filled, and index 0 is never
    ''' used because RollDice never returns 0.
    ''' </summary>
    Private Request(10) As String
    Private Reply(10) As String

    Private StrValue As String

    Private UserName As String
    Private MachineName As String

    Public Function UserCheckRight() As Boolean

        Request(1) = "ABCDEFG"
        Request(2) = "EGEKREL"
        Request(3) = "KFWEMFDIOPGUOPO"
        Request(4) = "468539ERE0372"
        Request(5) = "KGMFL4URJGMV"
        Request(6) = "JRTLTPFUIDEHRKF"
        Request(7) = "FLDDOERRJFBV"
        Request(8) = "SFDFKFGERUEIEO"
        Request(9) = "POUYTEEHJKBXC"
        Request(10) = "ZCCVBNKLHDSERTUY"

        Reply(1) = "183746FJFHE84"
        Reply(2) = "KJHGFDNVCU"
        Reply(3) = "RRTBT5678934"
        Reply(4) = "GHJMNFRRERE"
        Reply(5) = "HFERPTKV83KFG"
        Reply(6) = "MXBEELEUT9"
        Reply(7) = "383JKMTGF0EP"
        Reply(8) = "DFKJRTI40TRIG"
        Reply(9) = "RLJKWRFGOFD"
        Reply(10) = "49RTIFLBKSGTE335"

        ' RUser is replaced on every call, so anything reading the public field afterward sees the
        ' instance from the latest check.
        RUser = New RightUser()
        Try
            ' R is 1 to 10, matching the filled slots of Request and Reply.
            Dim R As Integer = RollDice(10)
            If Reply(R) <> RUser.Ask(Request(R)) Then
                If English Then
                    MsgBox(" Kozai_UserMath.dll is broken.")
                Else
                    MsgBox("正常な Kozai_UserMath.dllファイルがありません。")
                End If
                Return False
            End If

            Dim pgname As String = RUser.PrName("プログラム名")
            If pgname <> "鋼材合せ面" Then
                If English Then
                    MsgBox(" Kozai_UserMath.dll is for defferent program.")
                Else
                    MsgBox("鋼材合せ面用の Kozai_UserMath.dllファイルではありません。")
                End If
                Return False
            End If

            UserName = RUser.CustomerName()

            MachineName = RUser.MachineName()

            Dim Ucode1 As String = "UserCode1"
            Dim Ucode2 As String = "UserCode2"
            ' Ucode1 and Ucode2 start as fixed names and are then handed to RUser.User; GetUsrCode
            ' compares against whatever they hold after this call.
            Call RUser.User("あなたは誰", Ucode1, Ucode2)

            If Not GetUsrCode(Ucode1, Ucode2) Then
                If English Then
                    MsgBox("This License is not for this Computer.")
                Else
                    MsgBox("このパソコンのライセンスではありません。")
                End If
                Return False
            End If

            Dim Ra1, Sa1 As Boolean
            Dim Ra2, Sa2 As Boolean

            CheckRegS1(Ra1, Sa1)
            CheckRegS2(Ra2, Sa2)

            ' Only when neither marker exists are both created. S2 is written first, so a failure
            ' there leaves S1 unwritten. The re-check refreshes the flags for the test below.
            If Not Ra1 And Not Ra2 Then
                If Not MakeRegS2() Then
                    If English Then
                        MsgBox("Can't write in Registory S2.")
                    Else
                        MsgBox("レジストリＳ２に書き込めません。")
                    End If
                    Return False
                End If

                If Not MakeRegS1() Then
                    If English Then
                        MsgBox("Can't write in Registory S1.")
                    Else
                        MsgBox("レジストリＳ１に書き込めません。")
                    End If
                    Return False
                End If

                CheckRegS1(Ra1, Sa1)
                CheckRegS2(Ra2, Sa2)
            End If

            ' And binds tighter than Or, so this reads (Ra1 And Not Sa1) Or (Ra2 And Not Sa2): a
            ' marker that exists but does not decrypt to the expected text fails the check. For
            ' example, Ra1=True, Sa1=False, Ra2=False gives True here, while a marker that is
            ' simply missing does not fail.
            If Ra1 And Not Sa1 Or Ra2 And Not Sa2 Then
                If English Then
                    MsgBox("License is moved out of This Computer.")
                Else
                    MsgBox("このパソコンからライセンスが外されました。")
                End If
                Return False
            End If

            Return True

        Catch ex As Exception
            ' Any exception, including from RUser or registry access, is shown and treated as no
            ' license.
            MsgBox(ex.Message)
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Returns 1 to NumSides by reducing one cryptographically random byte modulo NumSides; for
    ''' byte 37 and NumSides 10, 37 Mod 10 = 7, plus 1 gives 8. A NumSides of 0 raises a
    ''' divide-by-zero error.
    ''' </summary>
    Public Function RollDice(ByVal NumSides As Integer) As Integer
        'Create a byte array to hold the random value.
        Dim randomNumber(0) As Byte

        'Create a new instance of the Random Number Generator class.
        Dim Gen As New RNGCryptoServiceProvider()

        Gen.GetBytes(randomNumber)

        Return Convert.ToInt32(randomNumber(0)) Mod NumSides + 1

    End Function


    ''' <summary>
    ''' Returns True at the first adapter whose interface type name equals Ucode1 and whose physical
    ''' address text equals Ucode2. It returns False when no adapter matches, including when there
    ''' are no adapters.
    ''' </summary>
    Public Function GetUsrCode(ByVal Ucode1 As String, ByVal Ucode2 As String)

        Dim computerProperties As IPGlobalProperties = _
                IPGlobalProperties.GetIPGlobalProperties()
        Dim nics As NetworkInterface() = _
                NetworkInterface.GetAllNetworkInterfaces()
        For Each adapter As NetworkInterface In nics

            Dim properties As IPInterfaceProperties = adapter.GetIPProperties()

            If Ucode1 = adapter.NetworkInterfaceType.ToString Then
                If Ucode2 = adapter.GetPhysicalAddress().ToString Then

                    Return True

                End If
            End If
        Next
        Return False

    End Function


    ''' <summary>
    ''' R reports whether the key and the Koza value were found; S reports whether that value
    ''' decrypts to the marker text. S stays False whenever R is False.
    ''' </summary>
    Public Sub CheckRegS1(ByRef R As Boolean, ByRef S As Boolean)

        Dim Regkey As RegistryKey
        Dim Retval As Object
        Dim R1 As String
        Dim RegHKey As String = "REGISTRY_KEY_PLACEHOLDER"

        Dim eDes As New Simple3Des(RegHKey)

        R = True
        S = False

        '== Check Registory== 
        Regkey = GetKey(2)
        Regkey = OpenSKey(Regkey, "Software\Mnte")
        If Regkey Is Nothing Then
            R = False
            Exit Sub
        End If

        Retval = GetRegistry(Regkey, "Koza")
        If Retval Is Nothing Then
            R = False
            Exit Sub
        End If

        R1 = Retval
        If eDes.DecryptData(R1) = "KozaiYes" Then
            S = True
        Else
            S = False
        End If

        Exit Sub

    End Sub


    ''' <summary>
    ''' Same contract as CheckRegS1, but for the root from GetKey(3), a key path built from two
    ''' pieces, and the value Lpabj.
    ''' </summary>
    Public Sub CheckRegS2(ByRef R As Boolean, ByRef S As Boolean)

        Dim Regkey As RegistryKey

        Dim Retval As Object
        Dim R2 As String
        Dim RegHKey As String = "REGISTRY_KEY_PLACEHOLDER"

        Dim eDes As New Simple3Des(RegHKey)

        R = True
        S = False

        '== Check Registory== 
        Regkey = GetKey(3)
        Regkey = OpenSKey(Regkey, "SOFTWARE\Bvup" & "OD")
        If Regkey Is Nothing Then
            R = False
            Exit Sub
        End If

        Retval = GetRegistry(Regkey, "Lpabj")
        If Retval Is Nothing Then
            R = False
            Exit Sub
        End If

        R2 = Retval
        If eDes.DecryptData(R2) = "KozaiYes" Then
            S = True
        Else
            S = False
        End If

    End Sub


    ''' <summary>
    ''' Builds Software\Mnte one level at a time under the root from GetKey(2) and stores the
    ''' encrypted marker as Koza, the exact path and name CheckRegS1 reads. It returns False if
    ''' either level or the write fails.
    ''' </summary>
    Private Function MakeRegS1() As Boolean

        Dim Regkey As RegistryKey
        Dim Retval As Boolean
        Dim R1 As String
        Dim RegHKey As String = "REGISTRY_KEY_PLACEHOLDER"

        Dim eDes As New Simple3Des(RegHKey)

        Regkey = GetKey(2)
        Regkey = CreateSKey(Regkey, "Software")
        If Regkey Is Nothing Then
            Return False
        End If

        Regkey = CreateSKey(Regkey, "Mnte")
        If Regkey Is Nothing Then
            Return False
        End If

        ' Write registory
        R1 = eDes.EncryptData("KozaiYes")
        Retval = SetRegistry(Regkey, "Koza", R1)
        If Retval Then
            Return True
        Else
            Return False
        End If

    End Function


    ''' <summary>
    ''' Mirror of MakeRegS1 for the location CheckRegS2 reads, returning False at the first step
    ''' that fails.
    ''' </summary>
    Private Function MakeRegS2() As Boolean

        Dim Regkey As RegistryKey
        Dim Retval As Boolean
        Dim R2 As String
        Dim RegHKey As String = "REGISTRY_KEY_PLACEHOLDER"

        Dim eDes As New Simple3Des(RegHKey)

        Regkey = GetKey(3)
        Regkey = CreateSKey(Regkey, "SOFTWARE")
        If Regkey Is Nothing Then
            Return False
        End If

        Regkey = CreateSKey(Regkey, "Bvup" & "OD")
        If Regkey Is Nothing Then
            Return False
        End If

        ' Write registory
        R2 = eDes.EncryptData("KozaiYes")
        Retval = SetRegistry(Regkey, "Lpabj", R2)
        If Retval Then
            Return True
        Else
            Return False
        End If

    End Function

End Module
