''' <summary>
''' Tests registration through the OK button. The first test checks the use box in its own tick,
''' then fills slot ①, turns logging on and confirms. It then reloads the saved settings into
''' g_tblParam to prove that Main stored them. The second test walks the checks in turn: nothing
''' changed, an empty name together with a zero delay, a missing file, and the same file in two
''' slots. It then unchecks every slot and answers No to the "nothing left to start" warning.
''' Finally it closes with Yes, and asserts that nothing was registered or saved.
''' </summary>
Public Class RegisterTests
    Inherits ProgramTest

    <Fact>
    Public Sub RegisterSavesTheSlotsForTheNextLoad()
        RunMain({},
            Sub() Dialog.CHK_USE0.Checked = True,
            Sub()
                Dialog.CCN_FILENAME0.FileName = "/bin/sh"
                Dialog.NUD_SECONDS0.Value = 5
                Dialog.CHK_OutputLog.Checked = True
            End Sub,
            Sub() Click(Dialog.BTN_OK),
            Answer("本画面の内容を登録します。", DialogResult.Yes))
        ' Reload drops the values held in memory, so GP_LoadParam sees only what Main wrote.
        My.Settings.Reload()
        GP_LoadParam()
        Assert.True(g_tblParam(0).Use)
        Assert.Equal("/bin/sh", g_tblParam(0).Filename)
        Assert.Equal(5, g_tblParam(0).Seconds)
        Assert.False(g_tblParam(1).Use)
        Assert.True(g_blnUseOutputLog)
    End Sub

    <Fact>
    Public Sub EachCheckStopsTheSaveWithItsMessage()
        RunMain({},
            Sub() Click(Dialog.BTN_OK),
            Answer("どの項目も入力／変更が行なわれていません。", DialogResult.OK),
            Sub() Dialog.CHK_USE0.Checked = True,
            Sub() Click(Dialog.BTN_OK),
            Answer("「起動ファイル①」が入力されていません。" & vbNewLine & "「遅延秒数①」がゼロです。", DialogResult.OK),
            Sub()
                Dialog.CCN_FILENAME0.FileName = "/nonexistent/file"
                Dialog.NUD_SECONDS0.Value = 1
                Click(Dialog.BTN_OK)
            End Sub,
            Answer("「起動ファイル①」が存在しません。", DialogResult.OK),
            Sub() Dialog.CHK_USE2.Checked = True,
            Sub()
                Dialog.CCN_FILENAME0.FileName = "/bin/sh"
                Dialog.CCN_FILENAME2.FileName = "/bin/sh"
                Dialog.NUD_SECONDS2.Value = 1
                Click(Dialog.BTN_OK)
            End Sub,
            Answer("「起動ファイル」が重複しています。", DialogResult.OK),
            Sub() Dialog.CHK_USE0.Checked = False,
            Sub() Dialog.CHK_USE2.Checked = False,
            Sub() Click(Dialog.BTN_OK),
            Answer("スタートアップさせるプログラムがなくなります。", DialogResult.No),
            Sub() Dialog.Close(),
            Answer("変更内容が登録されていません。", DialogResult.Yes))
        ' No registration went through, so g_blnUpdateOption stays False and Main skips
        ' GP_SaveParam.
        Assert.False(g_blnUpdateOption)
        My.Settings.Reload()
        ' Main still calls My.Settings.Save, so this reload shows that no slot value reached the
        ' saved settings.
        Assert.Equal("", My.Settings.Filename0)
    End Sub
End Class
