''' <summary>
''' Tests the settings dialog, each test driven by RunMain with one step per timer tick. The tests
''' cover: the dialog opening filled from the saved slots, with an unused slot's controls disabled;
''' a file name set through the open-file dialog and then replaced by a drop; the use box enabling
''' and disabling its slot; a second change within the double-click time being ignored; the close
''' question, where No keeps the dialog and Yes closes it without saving; and the dialog's location
''' carrying over to the next run.
''' </summary>
Public Class dlgSetParamTests
    Inherits ProgramTest

    <Fact>
    Public Sub OpensFilledFromSavedSlots()
        My.Settings.Use1 = True
        My.Settings.Filename1 = "/bin/sh"
        My.Settings.Seconds1 = 7
        My.Settings.UseOutputLog = True
        RunMain({},
            Sub()
                Assert.True(Dialog.Visible)
                Assert.False(Dialog.CHK_USE0.Checked)
                ' Slot ① is not in use, so its name box starts disabled, while slot ①'s neighbour,
                ' slot ②, is enabled.
                Assert.False(Dialog.CCN_FILENAME0.Enabled)
                Assert.True(Dialog.CHK_USE1.Checked)
                Assert.True(Dialog.CCN_FILENAME1.Enabled)
                Assert.Equal("/bin/sh", Dialog.CCN_FILENAME1.FileName)
                Assert.Equal(7D, Dialog.NUD_SECONDS1.Value)
                Assert.True(Dialog.CHK_OutputLog.Checked)
                Assert.Equal("本プログラムはスタートアップに未登録です。", Dialog.STS_GUIDE.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub PickingOrDroppingAFileFillsTheSlot()
        RunMain({},
            Sub() Dialog.CHK_USE0.Checked = True,
            Sub() Click(Dialog.BTN_FILENAME0),
            Sub()
                Assert.Equal("起動ファイル①", TopForm.Text)
                ' The open-file dialog's editable combo box holds the name; setting it and
                ' pressing Open returns OK, so ShowOpenFileDialog takes the name.
                TopForm.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = "/bin/sh"
                TopForm.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
            End Sub,
            Sub()
                Assert.Equal("/bin/sh", Dialog.CCN_FILENAME0.FileName)
                ' Raise calls OnDragDrop directly with a FileDrop DataObject, and its first entry
                ' replaces the name picked a tick earlier.
                Raise(Dialog.CCN_FILENAME0, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {"/bin/ls"}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                Assert.Equal("/bin/ls", Dialog.CCN_FILENAME0.FileName)
            End Sub)
    End Sub

    <Fact>
    Public Sub UseFlagEnablesAndDisablesTheSlot()
        RunMain({},
            Sub()
                Dialog.CHK_USE2.Checked = True
                Assert.True(Dialog.CCN_FILENAME2.Enabled AndAlso Dialog.NUD_SECONDS2.Enabled AndAlso Dialog.BTN_FILENAME2.Enabled)
            End Sub,
            Sub()
                ' This change comes a tick after the one above, past the double-click time, so it
                ' takes effect.
                Dialog.CHK_USE2.Checked = False
                Assert.False(Dialog.CCN_FILENAME2.Enabled OrElse Dialog.NUD_SECONDS2.Enabled OrElse Dialog.BTN_FILENAME2.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub SecondEventWithinTheDoubleClickTimeIsIgnored()
        RunMain({},
            Sub()
                Dialog.CHK_USE0.Checked = True
                ' This change comes at once, within the double-click time, so it is ignored and
                ' the slot stays enabled though unchecked.
                Dialog.CHK_USE0.Checked = False
                Assert.True(Dialog.CCN_FILENAME0.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAfterAChangeAsksAndNoKeepsTheDialog()
        RunMain({},
            Sub() Dialog.CHK_USE1.Checked = True,
            Sub() Dialog.Close(),
            Answer("変更内容が登録されていません。", DialogResult.No),
            Sub()
                Assert.True(Dialog.Visible)
                Dialog.Close()
            End Sub,
            Answer("変更内容が登録されていません。", DialogResult.Yes))
        My.Settings.Reload()
        ' Use1 is still False, because answering Yes closes the dialog without registering.
        Assert.False(My.Settings.Use1)
    End Sub

    <Fact>
    Public Sub TheDialogComesBackWhereItWasClosed()
        ' Once the queue is empty, the timer sets DialogResult Yes on the dialog and closes it;
        ' moving it is no control change, so no question is asked.
        RunMain({}, Sub() Dialog.Location = New Point(100, 120))
        ' Reload reads what Main saved, and the second run must place the dialog back at the same
        ' point.
        My.Settings.Reload()
        RunMain({}, Sub() Assert.Equal(New Point(100, 120), Dialog.Location))
    End Sub
End Class
