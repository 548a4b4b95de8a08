''' <summary>
''' The program's message box, shown over its owner.
''' </summary>
Public Class MessageBox2
    Public Shared Function DialogShow(objOwner As IWin32Window, strText As String, strCaption As String, objButtons As MessageBoxButtons, _
                                      objIcon As MessageBoxIcon, objDefaultButton As MessageBoxDefaultButton) As DialogResult
        Return MessageBox.Show(objOwner, strText, strCaption, objButtons, objIcon, objDefaultButton)
    End Function
End Class
