''' <summary>
''' Checks, on the single UI thread that UI.Run uses, that the program starts with the splash form
''' hidden and the main window showing its defaults, that the About box opens and closes, and that
''' closing the main window asks first. UI.Run starts the program only once, so every test shares
''' the same frmMain and global state and must leave the main window open.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub StartShowsMainWindowWithDefaults()
        UI.Run(Sub()
                   Assert.False(Forms.frmFirst.Visible)
                   Assert.True(Forms.frmMain.Visible)
                   Assert.Equal("600 s", Forms.frmMain.updwTimeStep.Text)
                   ' The 600 s step is kept as a fraction of a day: 600 / 86400 ≈ 0.006944,
                   ' compared to 9 decimal places.
                   Assert.Equal(600 / 86400, dblTimeStep, 9)
                   Assert.Equal(8000.0, SatOrbit0.SemiMajor_Axis)
                   Assert.Equal("nadir", Satellite.primaryDir)
                   ' Started from another folder, the star file is not found: the stars are skipped
                   Dim star = stars(0)
                   Forms.frmMain.readStars("Data\Stars\none.txt")
                   Assert.Same(star, stars(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutOpensAndCloses()
        UI.Run(Sub()
                   Forms.frmMain.AboutToolStripMenuItem.PerformClick()
                   ' Single fails if no About form, or more than one, is open.
                   Dim about As Form = Application.OpenForms.OfType(Of frmAbout)().Single()
                   Assert.Equal("About " & Simusat.My.Application.Info.Title, about.Text)
                   CType(about.AcceptButton, Button).PerformClick()
                   Assert.Empty(Application.OpenForms.OfType(Of frmAbout)())
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAsksForConfirmationAndNoKeepsTheProgram()
        UI.Run(Sub()
                   Dim question As String = Nothing
                   ' Close shows a modal box that blocks this lambda until answered, but timer
                   ' ticks still run inside its message loop. Each tick looks for a form with a No
                   ' button and clicks it.
                   Dim answer As New Timer With {.Interval = 200}
                   AddHandler answer.Tick, Sub()
                                               For Each f As Form In Application.OpenForms
                                                   Dim no = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text = "No")
                                                   ' The main window is excluded so only the
                                                   ' confirmation box gets answered.
                                                   If f IsNot Forms.frmMain AndAlso no IsNot Nothing Then
                                                       ' The timer stops before the click so that later
                                                       ' ticks cannot press No again.
                                                       answer.Stop()
                                                       question = f.Text
                                                       no.PerformClick()
                                                       Exit For
                                                   End If
                                               Next
                                           End Sub
                   answer.Start()
                   Forms.frmMain.Close()
                   Assert.Equal("Warning!", question)
                   ' The main window is still visible, so answering No cancelled the close and
                   ' later tests still have it.
                   Assert.True(Forms.frmMain.Visible)
               End Sub)
    End Sub
End Class
