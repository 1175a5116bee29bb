''' <summary>
''' Shows the maker's latest information: the address of FormMain's LinkLabel1.
''' </summary>
Public Class FormWeb

    ' The address handed to WebBrowser1. Mono's WebBrowser keeps no record of it.
    Friend Address As String

    Private Sub FormWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If English = True Then
            Me.Text = "New Information"
        Else
            Me.Text = "最新情報"
        End If

        ' FormMain is the main form started through My.Application, so its default instance is the
        ' form whose link was clicked.
        Address = FormMain.LinkLabel1.Text
        WebBrowser1.Navigate(Address)

    End Sub
End Class
