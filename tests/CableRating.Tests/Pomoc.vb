''' <summary>
''' Drives the program's default form instance as the program joins it: combo changes run the
''' form's own handlers, timers tick while the test pumps messages, and message boxes are closed
''' (or answered Yes) the way a user would, their captions collected.
''' </summary>
Module Pomoc
    Public ReadOnly Property F As CableRating.CableCurrentForm
        Get
            Return CableRating.My.MyProject.Forms.CableCurrentForm
        End Get
    End Property

    Public Sub Pumpuj(ms As Integer)
        Dim konec = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < konec
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Runs the action, then lets the timers run; returns the captions of the boxes shown.</summary>
    Public Function Okna(akce As Action, Optional ano As Boolean = False, Optional ms As Integer = 700) As List(Of String)
        Dim titulky As New List(Of String)
        Dim videne As New HashSet(Of Form)
        Dim zaviral As New Timer With {.Interval = 100}
        AddHandler zaviral.Tick,
            Sub()
                For Each okno As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If okno Is F OrElse Not videne.Add(okno) Then Continue For
                    titulky.Add(okno.Text)
                    ' The first button of a Yes/No box is Yes.
                    If ano Then okno.Controls.OfType(Of Button)().First().PerformClick() Else okno.Close()
                Next
            End Sub
        zaviral.Start()
        Try
            akce()
            Pumpuj(ms)
        Finally
            zaviral.Stop()
            zaviral.Dispose()
        End Try
        Return titulky
    End Function

    ''' <summary>Raises Click as a user's click would; a hidden form ignores PerformClick.</summary>
    Public Sub Klikni(prvek As Object)
        prvek.GetType().GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(prvek, {EventArgs.Empty})
    End Sub

    ''' <summary>Chooses list items in turn through the form's own handlers, then lets TimVyp calculate.</summary>
    Public Function Vyber(ParamArray volby As Object()) As List(Of String)
        Return Okna(Sub()
                        For i = 0 To volby.Length - 1 Step 2
                            Dim combo As ComboBox = volby(i)
                            combo.SelectedIndex = combo.Items.IndexOf(volby(i + 1))
                        Next
                    End Sub)
    End Function

    ''' <summary>The form's start values: A2, copper, PVC, 2 conductors, 1,5 mm², 30 °C, arrangement 1.</summary>
    Public Sub Vychozi()
        Vyber(F.ArrangementCombo, "1", F.cmbPoč, "1", F.cmbIz, "PVC", F.cmbMat, "měď",
              F.InstallMethodCombo, "A2", F.cmbPZV, "2", F.CrossSectionCombo, "1,5", F.cmbTO, "30", F.cmbModpor, "0,7")
    End Sub
End Module
