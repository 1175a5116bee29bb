''' <summary>
''' FormMain's dialogs: Parameter (FormSet), Maintenance (UserFormMente), the latest information
''' (FormWeb), and FormKozai's EDIT buttons that open a program in the editor.
''' </summary>
Public Class MainDialogsTests

    ''' <summary>
    ''' "1O000" holds a capital letter O, so OK reports exactly one message; FastX also stays 10000
    ''' although its box held a valid 12000, so one bad field keeps every value from being stored.
    ''' </summary>
    <Fact>
    Public Sub ParameterOkStoresTheValuesAndALetterStoresNothing()
        Ui.Run(Sub()
                   ' FormSet fills its boxes from these globals when it is shown, which is why the
                   ' second form's txtFastZ reads "10000".
                   UseEditor = "notepad" : FastX = 10000 : FastY = 10000 : FastZ = 10000 : G00Hosei = 1 : G01Hosei = 1

                   Dim bad As New FormSet
                   bad.Show()
                   bad.txtFastX.Text = "12000"
                   bad.txtFastY.Text = "1O000"
                   Assert.Single(Ui.Answering(Sub() bad.btnOK.PerformClick()))
                   Assert.Equal(10000, FastX)
                   Assert.Equal(10000, FastY)
                   bad.Close()

                   Dim f As New FormSet
                   f.Show()
                   Assert.Equal("10000", f.txtFastZ.Text)
                   f.txtEditor.Text = "ed"
                   f.txtFastX.Text = "12000"
                   f.txtG01Hosei.Text = "0.9"
                   ' A valid OK shows no message, stores the edited boxes, leaves FastY at the
                   ' value the box was filled with, and disposes the form.
                   Assert.Empty(Ui.Answering(Sub() f.btnOK.PerformClick()))
                   Assert.Equal("ed", UseEditor)
                   Assert.Equal(12000, FastX)
                   Assert.Equal(10000, FastY)
                   Assert.Equal(0.9, G01Hosei)
                   Assert.True(f.IsDisposed)
                   ' The globals are shared by every test in the run, so the edited ones are put
                   ' back.
                   UseEditor = "notepad" : FastX = 10000 : G01Hosei = 1
               End Sub)
    End Sub

    <Fact>
    Public Sub MaintenanceShowsNoLicenceOnAFreshMachine()
        Ui.Run(Sub()
                   English = False
                   Dim f As New UserFormMente
                   f.Show()
                   Assert.Equal("なし", f.lblState.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub LatestInformationIsHandedTheLinksAddress()
        Ui.Run(Sub()
                   Dim f As New FormWeb
                   f.Show()
                   ' The window's Address must be exactly this string when the form is shown.
                   Assert.Equal("http://www.nc-vendor.example", f.Address)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub EditHandsTheEditorTheFilesPath()
        Dim dir As String = Ui.NewDir()
        Dim record As String = Path.Combine(dir, "arg.txt")
        Dim editor As String = Path.Combine(dir, "editor")
        ' The editor is a shell script that writes its first argument, with no newline added by
        ' printf '%s', into arg.txt. chmod is needed so that Process.Start can run it.
        File.WriteAllText(editor, "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > " & record & vbLf)
        Process.Start("chmod", "+x " & editor).WaitForExit()
        ' UseEditor is global, so it is saved before the run and restored after it.
        Dim before As String = UseEditor
        Ui.Run(Sub()
                   UseEditor = editor
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   f.btnEditF.PerformClick()
                   f.Close()
               End Sub)
        UseEditor = before
        Dim waited As Integer = 0
        ' The editor runs as its own process, so this waits in 100 ms steps for up to about 10 s.
        ' AndAlso binds tighter than OrElse, so the loop ends on a non-empty record or on the
        ' timeout. Length > 0 skips a file the script has created but not yet written.
        Do Until File.Exists(record) AndAlso New FileInfo(record).Length > 0 OrElse waited > 10000
            Threading.Thread.Sleep(100)
            waited += 100
        Loop
        ' The expected path is joined with a backslash, not with Path.Combine.
        Assert.Equal(dir & "\F.NC", File.ReadAllText(record))
    End Sub

End Class
