''' <summary>
''' Runs the forms in tests: on a thread of their own, with every modal window answered.
''' </summary>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Module Ui

    ''' <summary>
    ''' Runs body on a new STA thread, as the program runs its forms, and rethrows its failure. A body
    ''' still running after two minutes (a message box that every repaint brings back) fails, and its
    ''' thread is left behind.
    ''' </summary>
    Public Sub Run(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              body()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        If Not t.Join(120000) Then Throw New TimeoutException("The forms did not finish.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Runs action. Each modal window that opens meanwhile is answered: a message box with OK
    ''' (its text is returned), any other dialog is handed to inspect while open and then closed.
    ''' </summary>
    Public Function Answering(action As Action, Optional inspect As Action(Of Form) = Nothing) As List(Of String)
        Dim texts As New List(Of String)
        Dim answered As New List(Of Form)
        Dim tm As New Timer With {.Interval = 200}
        AddHandler tm.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                    If f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f) Then
                                        answered.Add(f)
                                        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                        If field IsNot Nothing Then
                                            texts.Add(CStr(field.GetValue(f)))
                                            f.DialogResult = DialogResult.OK
                                        Else
                                            ' A timer does not tick again inside its own tick: a
                                            ' message box that inspect brings up is answered by
                                            ' another.
                                            If inspect IsNot Nothing Then texts.AddRange(Answering(Sub() inspect(f)))
                                            f.Close()
                                        End If
                                        Exit For
                                    End If
                                Next
                            End Sub
        tm.Start()
        Try
            action()
        Finally
            tm.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>A fresh empty folder.</summary>
    Public Function NewDir() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "kozai-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>
    ''' FormKozai, shown, with the worked case: left bottom, horizontal, 20 from the corner, right
    ''' angle 30 degrees, material 100 x 50 x 30, safety area 5, finish tool 10, roughing tool 20.
    ''' </summary>
    Public Function WorkedCase(dir As String) As FormKozai
        Dim f As New FormKozai
        f.Show()
        f.txtZrapid.Text = "50" : f.txtNige.Text = "5"
        f.txtDia.Text = "10" : f.txtFeed.Text = "200" : f.txtSpeed.Text = "1000" : f.txtKaisu.Text = "1" : f.txtFeed3.Text = "1000"
        f.txtFukasa.Text = "35"
        f.txtDia2.Text = "20" : f.txtNokosi.Text = "0.5" : f.txtFeedR.Text = "300" : f.txtSpeedR.Text = "800"
        f.txtMiniHaba.Text = "10" : f.txtMaxHaba.Text = "15" : f.txtZkirikomi.Text = "10"
        f.txtLenX.Text = "100" : f.txtLenY.Text = "50" : f.txtLenZ.Text = "30"
        f.RadioButton2.Checked = True : f.RadioButton5.Checked = True : f.RadioButton7.Checked = True
        f.txtNagasa.Text = "20" : f.txtAngle.Text = "30"
        f.RdobtnNo.Checked = True : f.Rdobtn1way.Checked = True
        f.txtDir.Text = dir
        f.txtFile.Text = "F.NC" : f.txtFile2.Text = "R.NC" : f.txtFile3.Text = "FC.NC" : f.txtFile4.Text = "RC.NC"
        Return f
    End Function

End Module
