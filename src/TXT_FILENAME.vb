''' <summary>
''' A text box for a start file. The name comes from ShowOpenFileDialog or a file dropped on it.
''' ErrValue is 0 when the name is set and the file exists; ErrMSG then names Title.
''' </summary>
Public Class TXT_FILENAME
    Inherits TextBox

    Public Property Title As String = String.Empty

    Public Property FileName As String
        Get
            Return Me.Text
        End Get
        Set(value As String)
            Me.Text = value
        End Set
    End Property

    Public ReadOnly Property ErrValue As Integer
        Get
            ' An empty name gives 1 before the file is looked up, so a blank box never reaches
            ' File.Exists; a name whose file is missing gives 2.
            If Me.FileName.Length = 0 Then
                Return 1
            ElseIf System.IO.File.Exists(Me.FileName) = False Then
                Return 2
            End If
            Return 0
        End Get
    End Property

    Public ReadOnly Property ErrMSG As String
        Get
            ' ErrValue is worked out again on each read, so the message matches the file as it
            ' stands now; for 0 no case matches and the empty string is returned.
            Select Case Me.ErrValue
                Case 1
                    Return "「" & Me.Title & "」が入力されていません。"
                Case 2
                    Return "「" & Me.Title & "」が存在しません。"
            End Select
            Return String.Empty
        End Get
    End Property

    Public Sub ShowOpenFileDialog()
        Using objDialog As New OpenFileDialog
            objDialog.Title = Me.Title
            ' The dialog opens on the current name, and Cancel leaves the box's text as it was.
            objDialog.FileName = Me.FileName
            If objDialog.ShowDialog(Me.FindForm()) = DialogResult.OK Then
                Me.FileName = objDialog.FileName
            End If
        End Using
    End Sub

    Protected Overrides Sub OnDragEnter(e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            ' Without Copy as the effect, OnDragDrop is never raised for the drop.
            e.Effect = DragDropEffects.Copy
        End If
        MyBase.OnDragEnter(e)
    End Sub

    Protected Overrides Sub OnDragDrop(e As DragEventArgs)
        Dim strFiles() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ' When several files are dropped, only the first is kept.
        If strFiles IsNot Nothing AndAlso strFiles.Length <> 0 Then
            Me.FileName = strFiles(0)
        End If
        MyBase.OnDragDrop(e)
    End Sub
End Class
