''' <summary>
''' Shows this computer's licence state as CheckRegS1 and CheckRegS2 read it. It writes nothing.
''' </summary>
Public Class UserFormMente

    Private Sub UserFormMente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Ra1, Sa1 As Boolean
        Dim Ra2, Sa2 As Boolean

        CheckRegS1(Ra1, Sa1)
        CheckRegS2(Ra2, Sa2)

        ' The same reading as UserCheckRight: no key at all is none (0), a key without the mark is
        ' moved out (1), otherwise registered (2).
        Dim State As Integer = 2
        If Not Ra1 And Not Ra2 Then
            State = 0
        ElseIf Ra1 And Not Sa1 Or Ra2 And Not Sa2 Then
            State = 1
        End If

        If English = True Then
            Me.Text = "Maintenance"
            Label1.Text = "License"
            btnClose.Text = "Close"
            lblState.Text = {"None", "Moved out of this computer", "Registered"}(State)
        Else
            Me.Text = "メンテナンス"
            Label1.Text = "ライセンス"
            btnClose.Text = "閉じる"
            lblState.Text = {"なし", "このパソコンから外されました", "登録済み"}(State)
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
