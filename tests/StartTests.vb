Public Class StartTests
    <Fact>
    Public Sub StartShowsMainWindowWithDefaults()
        UI.Run(Sub()
                   Assert.True(Forms.frmMain.Visible)
                   Assert.Equal("600 s", Forms.frmMain.updwTimeStep.Text)
                   Assert.Equal(600 / 86400, dblTimeStep, 9)
                   Assert.Equal(8000.0, SatOrbit0.SemiMajor_Axis)
                   Assert.Equal("nadir", Satellite.primaryDir)
               End Sub)
    End Sub
End Class
