''' <summary>
''' Tests the dialog's three links, each run through RunMain so that a click, the answer to the box
''' it opens and a check each land on their own timer tick. The shortcut test clicks the create link
''' and confirms it. One tick is left empty. It then reads the new startup shortcut as "Name=Value"
''' lines and checks its target, its /START argument, the swapped links and the guide text, then
''' deletes the shortcut the same way. The help test runs with PATH emptied and expects a box saying
''' "Access denied". The version test checks the version dialog against the assembly's description
''' and checks that closing it brings the main dialog back on top.
''' </summary>
Public Class LinkTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartupLinksCreateAndRemoveTheShortcut()
        Dim strShortcut As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Startup), "スタートアップ遅延起動プログラム.lnk")
        ' File.Delete does not throw when the shortcut is absent, so the run starts unregistered
        ' either way.
        IO.File.Delete(strShortcut)
        RunMain({},
            Sub() Click(Dialog.LNK_STARTUP),
            Answer("スタートアップに本プログラムのショートカットを作成します。", DialogResult.Yes),
            Sub() Return, ' FP_MakeShortcut sleeps and calls DoEvents before it refreshes the links
            Sub()
                Dim strLines() As String = IO.File.ReadAllLines(strShortcut)
                Assert.Contains("TargetPath=" & Application.ExecutablePath, strLines)
                Assert.Contains("Arguments=/START", strLines)
                Assert.True(Dialog.LNK_STARTDEL.Visible)
                Assert.False(Dialog.LNK_STARTUP.Visible)
                Assert.Equal("本プログラムはスタートアップに登録済です。", Dialog.STS_GUIDE.Text)
            End Sub,
            Sub() Click(Dialog.LNK_STARTDEL),
            Answer("スタートアップから本プログラムのショートカットを削除します。", DialogResult.Yes),
            Sub()
                Assert.False(IO.File.Exists(strShortcut))
                Assert.True(Dialog.LNK_STARTUP.Visible)
                Assert.Equal("本プログラムはスタートアップに未登録です。", Dialog.STS_GUIDE.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub OverviewWithNoOpenerShowsWhy()
        Dim strPath As String = Environment.GetEnvironmentVariable("PATH")
        ' With PATH empty the help cannot be opened, and the step after the click answers the box
        ' that failure raises.
        Environment.SetEnvironmentVariable("PATH", "")
        Try
            RunMain({},
                Sub() Click(Dialog.LNK_HELP),
                Answer("Access denied", DialogResult.OK))
        Finally
            ' The Finally restores PATH even when RunMain throws, so later tests still find
            ' programs on it.
            Environment.SetEnvironmentVariable("PATH", strPath)
        End Try
    End Sub

    <Fact>
    Public Sub VersionDialogShowsTheDescription()
        RunMain({},
            Sub() Click(Dialog.LNK_VERSION),
            Sub()
                Dim objVersion As dlgShowVersion = CType(TopForm, dlgShowVersion)
                Assert.Equal(GetType(dlgSetParam).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyDescriptionAttribute), False).Cast(Of Reflection.AssemblyDescriptionAttribute)().Single().Description, objVersion.LBL_DESCRIPTION.Text)
                objVersion.BTN_OK.PerformClick()
            End Sub,
            Sub() Assert.Same(Dialog, TopForm))
    End Sub
End Class
