Friend Class frmDisplay
    ' TODO Display window: 2D map, 3D view and attitude sphere (frmDisplay, CAttitudeSphere)
    Public Sub cmbPrinAxis_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrinAxis.SelectedIndexChanged
    End Sub
    Public Sub cmbPrinOrient_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPrinOrient.SelectedIndexChanged
    End Sub
    Public Sub cmbOptAxis_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOptAxis.SelectedIndexChanged
    End Sub
    Public Sub cmbOptOrient_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbOptOrient.SelectedIndexChanged
    End Sub
    Public Sub gl_draw_2D()
    End Sub
    Public Sub gl_draw_3D()
    End Sub
End Class
