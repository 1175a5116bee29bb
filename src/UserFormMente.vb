''' <summary>
''' Shows this computer's licence state as CheckRegS1 and CheckRegS2 read it. It writes nothing.
''' </summary>
Public Class UserFormMente

    Private Sub UserFormMente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Ra1, Sa1 As Boolean
        Dim Ra2, Sa2 As Boolean

        CheckRegS1(Ra1, Sa1)
        CheckRegS2(Ra2, Sa2)

        ' The same reading as UserCheckRight: no key at all is none, a key without the mark is
        ' moved out.
        If English = True Then
            Me.Text = "Maintenance"
            Label1.Text = "License"
            btnClose.Text = "Close"
            If Not Ra1 And Not Ra2 Then
                lblState.Text = "None"
            ElseIf Ra1 And Not Sa1 Or Ra2 And Not Sa2 Then
                lblState.Text = "Moved out of this computer"
            Else
                lblState.Text = "Registered"
            End If
        Else
            Me.Text = "メンテナンス"
            Label1.Text = "ライセンス"
            btnClose.Text = "閉じる"
            If Not Ra1 And Not Ra2 Then
                lblState.Text = "なし"
            ElseIf Ra1 And Not Sa1 Or Ra2 And Not Sa2 Then
                lblState.Text = "このパソコンから外されました"
            Else
                lblState.Text = "登録済み"
            End If
        End If

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
