''' <summary>
''' Shows the times of the last GetNcTime (cutting, rapid, total) for the file the caller names in
''' LblFile.
''' </summary>
Public Class FormNcTime

    Private Sub FormNcTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If English = True Then
            Me.Text = "Machining Time"
            Label1.Text = "File Name"
            Label2.Text = "Cutting Time"
            Label3.Text = "Rapid Time"
            Label4.Text = "Total Time"
            btnClose.Text = "Close"
        End If

        LblCut.Text = Hms(TimeG01)
        LblRapid.Text = Hms(TimeG00)
        LblTotal.Text = Hms(TimeAll)

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Minutes as h:mm:ss, to the nearest second. For example, 75.5 gives 1:15:30.
    ''' </summary>
    Private Function Hms(ByVal minutes As Double) As String
        Dim s As Long = CLng(minutes * 60)
        Return (s \ 3600) & ":" & Format((s \ 60) Mod 60, "00") & ":" & Format(s Mod 60, "00")
    End Function

End Class
