' A dialog that edits three start-up entries, each with a use flag, a file and a delay in seconds,
' plus a log-output option, and manages a shortcut to this program in the current user's Startup
' folder. On Shown it copies g_tblParam and g_blnUseOutputLog into the controls. OK checks,
' validates and confirms, then writes the controls back into the same globals, sets
' g_blnUpdateOption and closes. Every click and check handler passes through the same gate on
' g_blnEnabledODC and g_objOmitDoubleClick. The two Startup links and the status text are
' recomputed from whether the shortcut file exists.
Option Strict On
Option Explicit On

Friend Class dlgSetParam
    ''' <summary>
    ''' Appended to the fixed shortcut name in FP_GetShortcutPath, so the shortcut path ends in
    ''' ".lnk".
    ''' </summary>
    Private Const g_cnsExtLnk As String = ".lnk"
    ''' <summary>
    ''' File name only; LNK_HELP_Click combines it with the assembly's directory from
    ''' FP_GET_AppPath.
    ''' </summary>
    Private Const g_cnsDocumentFile As String = "スタートアップ遅延起動プログラム.txt"
    ''' <summary>
    ''' Its NotUpdate flag is reset in Form_Shown and after OK; GP_OK_Click goes on only when it is
    ''' True.
    ''' </summary>
    Private g_clsNotUpdate As clsCheckNotUpdate3
    Private g_objOmitDoubleClick As clsOmitDoubleClick2
    ''' <summary>
    ''' Passed into the clsOmitDoubleClick2 constructor; each handler below returns at once while
    ''' this is False.
    ''' </summary>
    Private g_blnEnabledODC As Boolean = False

    Public Sub New()
        InitializeComponent()

        ' Everything in this block needs the real runtime, so none of it runs when DesignMode is
        ' True.
        If Me.DesignMode = False Then
            Me.g_objOmitDoubleClick = New clsOmitDoubleClick2(Me, True, g_blnEnabledODC)
            ' Built after g_objOmitDoubleClick because it takes that object as an argument.
            Me.g_clsNotUpdate = New clsCheckNotUpdate3(Me, Me.g_objOmitDoubleClick, Nothing)
            Me.CCN_FILENAME0.Title = "起動ファイル①"
            Me.CCN_FILENAME1.Title = "起動ファイル②"
            Me.CCN_FILENAME2.Title = "起動ファイル③"
            GP_AdjustFormSizeByDpi(Me)
        End If
    End Sub

    Private Sub Form_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Saved here and passed back into GP_FormAdjustLocation1 on the next Load, so the dialog
        ' reopens where it was closed.
        My.Settings.FormLocation = Me.Location
    End Sub

    Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        GP_FormAdjustLocation1(Me, My.Settings.FormLocation, False, Me.Size)
    End Sub

    Private Sub Form_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        GP_ShowForm()
        ' Reset only after GP_ShowForm has filled the controls, so GP_OK_Click starts from
        ' NotUpdate = False.
        g_clsNotUpdate.NotUpdate = False
        g_objOmitDoubleClick.Shown = True
    End Sub

    Private Sub BTN_FILENAME0_Click(sender As Object, e As System.EventArgs) Handles BTN_FILENAME0.Click
        ' Same gate in every handler: go on only if g_blnEnabledODC is True and
        ' CheckDoubleClick(False) returns False.
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        Me.CCN_FILENAME0.ShowOpenFileDialog()
    End Sub

    Private Sub BTN_FILENAME1_Click(sender As Object, e As System.EventArgs) Handles BTN_FILENAME1.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        Me.CCN_FILENAME1.ShowOpenFileDialog()
    End Sub

    Private Sub BTN_FILENAME2_Click(sender As Object, e As System.EventArgs) Handles BTN_FILENAME2.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        Me.CCN_FILENAME2.ShowOpenFileDialog()
    End Sub

    Private Sub BTN_OK_Click(sender As System.Object, e As System.EventArgs) Handles BTN_OK.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        GP_OK_Click()
    End Sub


    Private Sub CHK_USE0_CheckedChanged(sender As Object, e As System.EventArgs) Handles CHK_USE0.CheckedChanged
        ' Besides user clicks, setting Checked in GP_ShowForm also raises this event. That is why
        ' GP_ShowForm calls GP_CheckedChanged itself rather than relying on these handlers.
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        GP_CheckedChanged(Me.CHK_USE0, Me.CCN_FILENAME0, Me.NUD_SECONDS0, Me.BTN_FILENAME0)
    End Sub

    Private Sub CHK_USE1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CHK_USE1.CheckedChanged
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        GP_CheckedChanged(Me.CHK_USE1, Me.CCN_FILENAME1, Me.NUD_SECONDS1, Me.BTN_FILENAME1)
    End Sub

    Private Sub CHK_USE2_CheckedChanged(sender As Object, e As System.EventArgs) Handles CHK_USE2.CheckedChanged
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        GP_CheckedChanged(Me.CHK_USE2, Me.CCN_FILENAME2, Me.NUD_SECONDS2, Me.BTN_FILENAME2)
    End Sub

    Private Sub LNK_STARTUP_Click(sender As Object, e As System.EventArgs) Handles LNK_STARTUP.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        GP_MakeStartUpShortCut()
    End Sub

    Private Sub LNK_STARTDEL_Click(sender As Object, e As System.EventArgs) Handles LNK_STARTDEL.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        ' Passing True selects the delete branch of GP_MakeStartUpShortCut, but only when the
        ' shortcut exists. If it is missing, this link also leads to the create prompt.
        GP_MakeStartUpShortCut(True)
    End Sub

    Private Sub LNK_HELP_Click(sender As Object, e As System.EventArgs) Handles LNK_HELP.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        Dim strDocument As String = System.IO.Path.Combine(FP_GET_AppPath, g_cnsDocumentFile)
        ' Any exception from the launch, for example when the text file is absent, is shown as a
        ' message instead of being raised.
        Try
            System.Diagnostics.Process.Start(strDocument)
        Catch ex As Exception
            MessageBox2.DialogShow(Me, ex.Message, "スタートアップ遅延起動プログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub LNK_VERSION_Click(sender As Object, e As System.EventArgs) Handles LNK_VERSION.Click
        If g_blnEnabledODC = False OrElse g_objOmitDoubleClick.CheckDoubleClick(False) = True Then Exit Sub
        Using objdlgVersion As New dlgShowVersion
            objdlgVersion.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Order matters: change check, then field validation, then the Yes/No prompt. Only after all
    ''' three pass are the globals overwritten, so a failure or a No leaves g_tblParam as it was.
    ''' </summary>
    Private Sub GP_OK_Click()

        If g_clsNotUpdate.NotUpdate = False Then
            MessageBox2.DialogShow(Me, "どの項目も入力／変更が行なわれていません。", "スタートアップ遅延起動プログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If

        If Me.FP_CheckForm() = False Then
            Exit Sub
        End If

        If MessageBox2.DialogShow(Me, "本画面の内容を登録します。" & vbNewLine & vbNewLine & "よろしいですね？", "スタートアップ遅延起動プログラム", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1) <> DialogResult.Yes Then
            Exit Sub
        End If

        ' Set before the globals are written and the form closes.
        g_objOmitDoubleClick.OmitDoubleClick = True
        'OK処理
        g_tblParam(0).Use = CHK_USE0.Checked
        g_tblParam(0).Filename = CCN_FILENAME0.FileName
        ' Convert.ToInt32 on a Decimal rounds to the nearest integer, with halves going to the
        ' even value. So 2.5 gives 2 and 3.5 gives 4.
        g_tblParam(0).Seconds = Convert.ToInt32(NUD_SECONDS0.Value)
        g_tblParam(1).Use = CHK_USE1.Checked
        g_tblParam(1).Filename = CCN_FILENAME1.FileName
        g_tblParam(1).Seconds = Convert.ToInt32(NUD_SECONDS1.Value)
        g_tblParam(2).Use = CHK_USE2.Checked
        g_tblParam(2).Filename = CCN_FILENAME2.FileName
        g_tblParam(2).Seconds = Convert.ToInt32(NUD_SECONDS2.Value)
        g_blnUseOutputLog = CHK_OutputLog.Checked
        '処理終了
        g_blnUpdateOption = True
        g_clsNotUpdate.NotUpdate = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns False after showing every collected error. When there are no errors and all three
    ''' rows are unchecked, it asks for confirmation and returns the answer.
    ''' </summary>
    Private Function FP_CheckForm() As Boolean
        Dim strErrMSG As String = String.Empty
        ' Each slot stays empty unless its row is checked and its TXT_FILENAME reports ErrValue 0.
        ' Empty slots are skipped by the duplicate search below.
        Dim strFilename(2) As String
        strFilename(0) = String.Empty
        strFilename(1) = String.Empty
        strFilename(2) = String.Empty

        GP_CheckParam("①", CHK_USE0, CCN_FILENAME0, NUD_SECONDS0, strFilename(0), strErrMSG)
        GP_CheckParam("②", CHK_USE1, CCN_FILENAME1, NUD_SECONDS1, strFilename(1), strErrMSG)
        GP_CheckParam("③", CHK_USE2, CCN_FILENAME2, NUD_SECONDS2, strFilename(2), strErrMSG)

        'チェックOK
        If strErrMSG.Length = 0 Then
            ' Each filled slot is compared with all earlier slots. With ① and ③ both "a.exe", nCt1
            ' = 2 and nCt2 = 0 match, and only the first duplicate found is reported.
            For nCt1 As Integer = 1 To 2
                ' An empty slot at nCt1 is skipped, so two blank or unused rows never count as
                ' duplicates.
                If strFilename(nCt1).Length <> 0 Then
                    For nCt2 As Integer = 0 To nCt1 - 1
                        '既に同じファイル名がある場合にワーニング表示
                        If strFilename(nCt2) = strFilename(nCt1) Then
                            GP_AppendMessage(strErrMSG, "「起動ファイル」が重複しています。")
                            ' Jumps to the reporting code with the message already appended,
                            ' ending both loops after the first match.
                            GoTo lbl_ExitFunction
                        End If
                    Next
                End If
            Next
        End If
lbl_ExitFunction:
        If strErrMSG.Length <> 0 Then
            MessageBox2.DialogShow(Me, strErrMSG, "スタートアップ遅延起動プログラム", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            Return False
        ElseIf CHK_USE0.Checked = False AndAlso CHK_USE1.Checked = False AndAlso CHK_USE2.Checked = False Then
            Dim strMSG As String = "スタートアップさせるプログラムがなくなります。"
            strMSG &= vbNewLine & "このまま登録しますか？"
            If MessageBox2.DialogShow(Me, strMSG, "スタートアップ遅延起動プログラム", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds to strErrMSG and never clears it, so the three calls in FP_CheckForm collect every
    ''' row's problems into one message. Unchecked rows add nothing.
    ''' </summary>
    Private Sub GP_CheckParam(strNo As String, ByRef objCheckBox As CheckBox, ByRef objTextBox As TXT_FILENAME, ByRef objNumericUpDown As NumericUpDown, _
                              ByRef strFilename As String, ByRef strErrMSG As String)
        If objCheckBox.Checked = True Then
            If objTextBox.ErrValue <> 0 Then
                GP_AppendMessage(strErrMSG, objTextBox.ErrMSG)
            Else
                ' Only a name that passed its own check is handed back, so an invalid file cannot
                ' also trigger the duplicate warning.
                strFilename = objTextBox.FileName
            End If
            ' A checked row needs a delay above zero. For row ② this adds 「遅延秒数②」がゼロです.
            If objNumericUpDown.Value = 0D Then
                GP_AppendMessage(strErrMSG, "「遅延秒数" & strNo & "」がゼロです。")
            End If
        End If
    End Sub

    Private Sub GP_ShowForm()
        '表示処理
        Me.CHK_USE0.Checked = g_tblParam(0).Use
        Me.CCN_FILENAME0.FileName = g_tblParam(0).Filename
        ' NumericUpDown.Value throws ArgumentOutOfRangeException when the stored seconds lie
        ' outside the control's Minimum to Maximum.
        Me.NUD_SECONDS0.Value = g_tblParam(0).Seconds
        Me.CHK_USE1.Checked = g_tblParam(1).Use
        Me.CCN_FILENAME1.FileName = g_tblParam(1).Filename
        Me.NUD_SECONDS1.Value = g_tblParam(1).Seconds
        Me.CHK_USE2.Checked = g_tblParam(2).Use
        Me.CCN_FILENAME2.FileName = g_tblParam(2).Filename
        Me.NUD_SECONDS2.Value = g_tblParam(2).Seconds
        Me.CHK_OutputLog.Checked = g_blnUseOutputLog
        '使用区分による画面制御
        GP_CheckedChanged(Me.CHK_USE0, Me.CCN_FILENAME0, Me.NUD_SECONDS0, BTN_FILENAME0)
        GP_CheckedChanged(Me.CHK_USE1, Me.CCN_FILENAME1, Me.NUD_SECONDS1, BTN_FILENAME1)
        GP_CheckedChanged(Me.CHK_USE2, Me.CCN_FILENAME2, Me.NUD_SECONDS2, BTN_FILENAME2)

        Call GP_ShowStartUpMenu()
    End Sub

    ''' <summary>
    ''' A row's file box, seconds box and browse button are enabled exactly when its check box is
    ''' checked.
    ''' </summary>
    Private Sub GP_CheckedChanged(ByRef objCheckBox As CheckBox, ByRef objTextBox As TXT_FILENAME, _
                                  ByRef objNumericUpDown As NumericUpDown, ByRef objButton As Button)
        objTextBox.Enabled = objCheckBox.Checked
        objNumericUpDown.Enabled = objCheckBox.Checked
        objButton.Enabled = objCheckBox.Checked
    End Sub

    ''' <summary>
    ''' Three outcomes. If no shortcut exists, creation is offered whatever blnDelete is. If it
    ''' exists and blnDelete is True, deletion is offered. Otherwise an "already registered" notice
    ''' is shown.
    ''' </summary>
    Private Sub GP_MakeStartUpShortCut(Optional blnDelete As Boolean = False)
        Dim strShortcutPath As String = FP_GetShortcutPath()
        Dim strMSG As String = String.Empty

        If System.IO.File.Exists(strShortcutPath) = False Then
            strMSG = "スタートアップに本プログラムのショートカットを作成します。" & vbNewLine
            strMSG &= "次回からWindowsのログイン時に自動起動されます。" & vbNewLine & vbNewLine
            strMSG &= "よろしいですね？"
            If MessageBox2.DialogShow(Me, strMSG, "スタートアップ遅延起動プログラム", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                ' The shortcut starts this program with the argument "/START" and WSH window style
                ' 1, a normal window.
                FP_MakeShortcut(strShortcutPath, "/START", 1)
            End If
        ElseIf blnDelete = True Then
            strMSG = "スタートアップから本プログラムのショートカットを削除します。" & vbNewLine
            strMSG &= "次回からWindowsのログイン時に自動起動されなくなります。" & vbNewLine & vbNewLine
            strMSG &= "よろしいですね？"
            If MessageBox2.DialogShow(Me, strMSG, "スタートアップ遅延起動プログラム", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                If FP_DeleteShortcut(strShortcutPath) = True Then
                    ' Refreshed only on a successful delete; a failed delete has already shown its
                    ' own message.
                    Call GP_ShowStartUpMenu()
                End If
            End If
        Else
            MessageBox2.DialogShow(Me, "既にスタートアップ登録されています。", "スタートアップ遅延起動プログラム", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only after the old file is removed, the new shortcut is saved and the menu is
    ''' refreshed. Any failure shows a message and returns False without refreshing.
    ''' </summary>
    Friend Function FP_MakeShortcut(strShortcutPath As String, Optional strOption As String = "", Optional intWindowState As Integer = 1) As Boolean
        Dim strAppFile As String = System.Windows.Forms.Application.ExecutablePath
        Dim objWSHShell As IWshRuntimeLibrary.WshShell = Nothing
        Dim objWSHShortcut As IWshRuntimeLibrary.IWshShortcut = Nothing
        Try
            'ショートカットがある場合は削除
            If FP_DeleteShortcut(strShortcutPath) = False Then
                Return False
            End If
            objWSHShell = New IWshRuntimeLibrary.WshShell
            ' WSH's CreateShortcut needs a path ending in .lnk or .url; FP_GetShortcutPath
            ' supplies ".lnk".
            objWSHShortcut = CType(objWSHShell.CreateShortcut(strShortcutPath), IWshRuntimeLibrary.IWshShortcut)

            objWSHShortcut.TargetPath = strAppFile  '起動ファイル名
            '引数
            If strOption.Length <> 0 Then
                objWSHShortcut.Arguments = strOption
            End If
            objWSHShortcut.WorkingDirectory = System.Windows.Forms.Application.StartupPath  '開始時フォルダ
            objWSHShortcut.WindowStyle = intWindowState        '実行時の大きさ
            objWSHShortcut.Description = My.Application.Info.Description
            ' ",0" selects the first icon stored in the executable.
            objWSHShortcut.IconLocation = System.Windows.Forms.Application.ExecutablePath & ",0"
            objWSHShortcut.Save()
            System.Threading.Thread.Sleep(500)
            System.Windows.Forms.Application.DoEvents()
        Catch ex As Exception
            Dim strMSG As String
            strMSG = "ショートカットの作成に失敗しました。" & vbNewLine & vbNewLine & ex.Message
            MessageBox.Show(Me, strMSG, "スタートアップ遅延起動プログラム", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Runs on the Return False path too, so the COM objects are released whether the save
            ' worked or not.
            If objWSHShell IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(objWSHShell) Then
                If objWSHShortcut IsNot Nothing Then System.Runtime.InteropServices.Marshal.ReleaseComObject(objWSHShortcut)
                System.Runtime.InteropServices.Marshal.ReleaseComObject(objWSHShell)
            End If
        End Try
        Call GP_ShowStartUpMenu()
        Return True
    End Function

    ''' <summary>
    ''' A missing file counts as success, so callers can use this to make sure the path is free.
    ''' Only a failed delete returns False, after showing the path in a message.
    ''' </summary>
    Friend Function FP_DeleteShortcut(ByVal strShortcutPath As String) As Boolean
        Try
            If System.IO.File.Exists(strShortcutPath) = True Then
                System.IO.File.Delete(strShortcutPath)
            End If
            Return True
        Catch ex As Exception
            MessageBox2.DialogShow(Me, "ショートカットの削除に失敗しました。" & vbNewLine & ex.Message & vbNewLine & strShortcutPath, "スタートアップ遅延起動プログラム", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Exactly one of the two links is visible: create while the shortcut is absent, delete while
    ''' it exists.
    ''' </summary>
    Private Sub GP_ShowStartUpMenu()
        Dim strShortcutPath As String = FP_GetShortcutPath()
        Dim blnEnabled As Boolean = System.IO.File.Exists(strShortcutPath)
        LNK_STARTUP.Visible = (blnEnabled = False)
        LNK_STARTDEL.Visible = blnEnabled
        If blnEnabled = True Then
            STS_GUIDE.Text = "本プログラムはスタートアップに登録済です。"
        Else
            STS_GUIDE.Text = "本プログラムはスタートアップに未登録です。"
        End If
    End Sub

    Private Function FP_GetShortcutPath() As String
        ' Environment.SpecialFolder.Startup is the current user's Startup folder, so registration
        ' affects only that user.
        Return System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Startup), _
                                      "スタートアップ遅延起動プログラム" & g_cnsExtLnk)
    End Function

    Private Function FP_GET_AppPath() As String
        ' The folder holding the running assembly, used to find the help text file next to it.
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
    End Function

End Class
