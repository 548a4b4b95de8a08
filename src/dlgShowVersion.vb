''' <summary>
''' Shows the program's title, version, copyright and description from My.Application.Info.
''' </summary>
Friend Class dlgShowVersion
    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.LBL_TITLE.Text = My.Application.Info.Title
        Me.LBL_VERSION.Text = "Version " & My.Application.Info.Version.ToString()
        Me.LBL_COPYRIGHT.Text = My.Application.Info.Copyright
        Me.LBL_DESCRIPTION.Text = My.Application.Info.Description
    End Sub
End Class
