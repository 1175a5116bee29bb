''' <summary>
''' Shows and edits the settings of Parameter.ini: the editor, the rapid rates and the
''' corrections. OK stores them in the shared variables; FormMain's closing writes the file.
''' </summary>
Public Class FormSet

    Private Sub FormSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If English = True Then
            Me.Text = "Parameter"
            Label1.Text = "Editor"
            Label2.Text = "Rapid X (mm/min)"
            Label3.Text = "Rapid Y (mm/min)"
            Label4.Text = "Rapid Z (mm/min)"
            Label5.Text = "G00 Correction"
            Label6.Text = "G01 Correction"
            btnCancel.Text = "Cancel"
        Else
            Me.Text = "設定"
            Label1.Text = "エディタ"
            Label2.Text = "早送りＸ (mm/min)"
            Label3.Text = "早送りＹ (mm/min)"
            Label4.Text = "早送りＺ (mm/min)"
            Label5.Text = "G00補正"
            Label6.Text = "G01補正"
            btnCancel.Text = "キャンセル"
        End If

        txtEditor.Text = UseEditor
        txtFastX.Text = CStr(FastX)
        txtFastY.Text = CStr(FastY)
        txtFastZ.Text = CStr(FastZ)
        txtG00Hosei.Text = CStr(G00Hosei)
        txtG01Hosei.Text = CStr(G01Hosei)

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Every value is checked before any is stored, so a bad one changes nothing.
        If Not IsNumeric(txtFastX.Text) Or Not IsNumeric(txtFastY.Text) Or Not IsNumeric(txtFastZ.Text) _
            Or Not IsNumeric(txtG00Hosei.Text) Or Not IsNumeric(txtG01Hosei.Text) Then
            If English = True Then
                MsgBox("Enter numbers for the rapid rates and the corrections.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送りと補正には数値を入れてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If

        UseEditor = txtEditor.Text
        FastX = CInt(txtFastX.Text)
        FastY = CInt(txtFastY.Text)
        FastZ = CInt(txtFastZ.Text)
        G00Hosei = CDbl(txtG00Hosei.Text)
        G01Hosei = CDbl(txtG01Hosei.Text)

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
