''' <summary>
''' Tests the /START path with three used slots of one second each. Slots ① and ③ hold shell scripts
''' that each touch a ".done" file next to themselves, and slot ② holds a missing file. The test
''' checks that Main blocked for all three delays and that both scripts ran. It checks that the log
''' reads start, the first launch, an error for the missing file, the third launch and end. A second
''' run with reset settings must write no log.
''' </summary>
Public Class StartTests
    Inherits ProgramTest

    Private Function MakeScript(strFolder As String, strName As String) As String
        Dim strScript As String = IO.Path.Combine(strFolder, strName & ".sh")
        IO.File.WriteAllText(strScript, "#!/bin/sh" & vbLf & "touch " & strScript & ".done" & vbLf)
        ' chmod makes the script executable, so Process.Start can run it directly through its #!
        ' line.
        Process.Start("chmod", "+x " & strScript).WaitForExit()
        Return strScript
    End Function

    <Fact>
    Public Sub StartRunsEachUsedSlotAfterItsDelayAndLogs()
        Dim strFolder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Dim strLog As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "LOG", "DelayedStartUp1.log")
        IO.File.Delete(strLog)
        My.Settings.Use0 = True
        My.Settings.Filename0 = MakeScript(strFolder, "first")
        My.Settings.Seconds0 = 1
        My.Settings.Use1 = True
        My.Settings.Filename1 = IO.Path.Combine(strFolder, "missing.sh")
        My.Settings.Seconds1 = 1
        My.Settings.Use2 = True
        My.Settings.Filename2 = MakeScript(strFolder, "third")
        My.Settings.Seconds2 = 1
        My.Settings.UseOutputLog = True
        Dim objWatch As Stopwatch = Stopwatch.StartNew()
        modMain.Main({"/START"})
        ' The waits add up to 3 used slots × 1 s × 1000 ms = 3000 ms of Sleep before Main returns.
        Assert.True(objWatch.ElapsedMilliseconds >= 3000)
        ' The scripts run as separate processes that Main does not wait for, so they get a second
        ' to leave their marks.
        Threading.Thread.Sleep(1000)
        Assert.True(IO.File.Exists(My.Settings.Filename0 & ".done"))
        Assert.True(IO.File.Exists(My.Settings.Filename2 & ".done"))
        ' The stamp "yyyy/MM/dd HH:mm:ss" takes 19 characters plus one space, so Substring(20)
        ' leaves only the message.
        Dim strLines() As String = IO.File.ReadAllLines(strLog).Select(Function(l) l.Substring(20)).ToArray()
        Assert.Equal({"開始", "起動：" & My.Settings.Filename0}, strLines.Take(2))
        Assert.StartsWith("エラー：" & My.Settings.Filename1 & " ", strLines(2))
        Assert.Equal({"起動：" & My.Settings.Filename2, "終了"}, strLines.Skip(3))

        IO.File.Delete(strLog)
        My.Settings.Reset()
        modMain.Main({"/START"})
        Assert.False(IO.File.Exists(strLog))
    End Sub
End Class
