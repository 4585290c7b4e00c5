''' <summary>
''' Builds a fixed-size dialog in code that shows the application's title and version from
''' My.Application.Info, with an OK button that closes it when clicked and, being the AcceptButton,
''' also when Enter is pressed.
''' </summary>
Friend Class frmAbout
    Inherits System.Windows.Forms.Form

    Private WithEvents cmdOK As New Button

    Public Sub New()
        Dim lblTitle As New Label
        Text = "About " & My.Application.Info.Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 110)
        lblTitle.SetBounds(12, 12, 276, 40)
        lblTitle.Text = My.Application.Info.Title & vbNewLine & "Version " & My.Application.Info.Version.ToString()
        cmdOK.SetBounds(112, 70, 75, 25)
        cmdOK.Text = "OK"
        AcceptButton = cmdOK
        Controls.Add(lblTitle)
        Controls.Add(cmdOK)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        Close()
    End Sub
End Class
