' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' Registry helpers the licence check calls unqualified. Failures give Nothing or False.
''' </summary>
Public Module RegistryTool

    ''' <summary>
    ''' 2 = HKEY_CURRENT_USER, 3 = HKEY_LOCAL_MACHINE, Nothing otherwise.
    ''' </summary>
    Public Function GetKey(ByVal n As Integer) As RegistryKey
        If n = 2 Then
            Return Registry.CurrentUser
        ElseIf n = 3 Then
            Return Registry.LocalMachine
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Opens a subkey for writing; Nothing when it is absent or can't be opened.
    ''' </summary>
    Public Function OpenSKey(ByVal key As RegistryKey, ByVal name As String) As RegistryKey
        Try
            Return key.OpenSubKey(name, True)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Creates (or opens) a subkey for writing; Nothing on failure.
    ''' </summary>
    Public Function CreateSKey(ByVal key As RegistryKey, ByVal name As String) As RegistryKey
        Try
            Return key.CreateSubKey(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads a value; Nothing when it is absent or can't be read.
    ''' </summary>
    Public Function GetRegistry(ByVal key As RegistryKey, ByVal name As String) As Object
        Try
            Return key.GetValue(name)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Writes a value; True on success.
    ''' </summary>
    Public Function SetRegistry(ByVal key As RegistryKey, ByVal name As String, ByVal value As Object) As Boolean
        Try
            key.SetValue(name, value)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Module
