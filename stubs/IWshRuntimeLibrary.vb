' Stand-in for Windows Script Host's shortcut object (the COM library IWshRuntimeLibrary), which
' Mono does not have. Save writes the shortcut's values to the file as plain "Name=Value" lines.
Namespace IWshRuntimeLibrary
    Public Class WshShell
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New IWshShortcut With {.FullName = PathLink}
        End Function
    End Class

    Public Class IWshShortcut
        Public Property FullName As String
        Public Property TargetPath As String = ""
        Public Property Arguments As String = ""
        Public Property WorkingDirectory As String = ""
        Public Property WindowStyle As Integer = 1
        Public Property Description As String = ""
        Public Property IconLocation As String = ""

        Public Sub Save()
            System.IO.File.WriteAllLines(FullName, {"TargetPath=" & TargetPath, "Arguments=" & Arguments, _
                "WorkingDirectory=" & WorkingDirectory, "WindowStyle=" & WindowStyle, _
                "Description=" & Description, "IconLocation=" & IconLocation})
        End Sub
    End Class
End Namespace
