''' <summary>
''' The program's start. Without an argument it shows dlgSetParam and saves what was registered;
''' with /START it starts each used slot's file after its delay and shows no window.
''' </summary>
Friend Module modMain
    Friend Structure PARAM_TABLE
        Dim Use As Boolean
        Dim Filename As String
        Dim Seconds As Integer
    End Structure

    Friend g_tblParam(2) As PARAM_TABLE
    Friend g_blnUseOutputLog As Boolean = False
    Friend g_blnUpdateOption As Boolean = False

    Public Sub Main(ByVal strArgs() As String)
        GP_LoadParam()
        If strArgs.Length <> 0 AndAlso strArgs(0).ToUpper() = "/START" Then
            GP_StartUp()
            Exit Sub
        End If
        Application.EnableVisualStyles()
        Using objdlgSetParam As New dlgSetParam
            objdlgSetParam.ShowDialog()
        End Using
        If g_blnUpdateOption = True Then
            GP_SaveParam()
        End If
        My.Settings.Save()
    End Sub

    Friend Sub GP_LoadParam()
        g_tblParam(0).Use = My.Settings.Use0
        g_tblParam(0).Filename = My.Settings.Filename0
        g_tblParam(0).Seconds = My.Settings.Seconds0
        g_tblParam(1).Use = My.Settings.Use1
        g_tblParam(1).Filename = My.Settings.Filename1
        g_tblParam(1).Seconds = My.Settings.Seconds1
        g_tblParam(2).Use = My.Settings.Use2
        g_tblParam(2).Filename = My.Settings.Filename2
        g_tblParam(2).Seconds = My.Settings.Seconds2
        g_blnUseOutputLog = My.Settings.UseOutputLog
    End Sub

    Private Sub GP_SaveParam()
        My.Settings.Use0 = g_tblParam(0).Use
        My.Settings.Filename0 = g_tblParam(0).Filename
        My.Settings.Seconds0 = g_tblParam(0).Seconds
        My.Settings.Use1 = g_tblParam(1).Use
        My.Settings.Filename1 = g_tblParam(1).Filename
        My.Settings.Seconds1 = g_tblParam(1).Seconds
        My.Settings.Use2 = g_tblParam(2).Use
        My.Settings.Filename2 = g_tblParam(2).Filename
        My.Settings.Seconds2 = g_tblParam(2).Seconds
        My.Settings.UseOutputLog = g_blnUseOutputLog
    End Sub

    ''' <summary>
    ''' /START: each used slot waits its own Seconds, then its file is started, slot ① to ③. A file
    ''' that fails to start is logged and the next slot goes on.
    ''' </summary>
    Private Sub GP_StartUp()
        GP_WriteLog("開始")
        For nCt As Integer = 0 To 2
            If g_tblParam(nCt).Use = True Then
                System.Threading.Thread.Sleep(g_tblParam(nCt).Seconds * 1000)
                Try
                    System.Diagnostics.Process.Start(g_tblParam(nCt).Filename)
                    GP_WriteLog("起動：" & g_tblParam(nCt).Filename)
                Catch ex As Exception
                    GP_WriteLog("エラー：" & g_tblParam(nCt).Filename & " " & ex.Message)
                End Try
            End If
        Next
        GP_WriteLog("終了")
    End Sub

    Private Sub GP_WriteLog(strMSG As String)
        If g_blnUseOutputLog = False Then Exit Sub
        Dim strFolder As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "LOG")
        System.IO.Directory.CreateDirectory(strFolder)
        System.IO.File.AppendAllText(System.IO.Path.Combine(strFolder, "DelayedStartUp1.log"), _
                                     DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & strMSG & vbNewLine)
    End Sub

    Friend Sub GP_AppendMessage(ByRef strErrMSG As String, strMSG As String)
        If strErrMSG.Length <> 0 Then
            strErrMSG &= vbNewLine
        End If
        strErrMSG &= strMSG
    End Sub

    ''' <summary>
    ''' The form's AutoScaleMode is None, so its size is scaled here by the screen's DPI against 96.
    ''' </summary>
    Friend Sub GP_AdjustFormSizeByDpi(objForm As Form)
        Dim sngRatio As Single
        Using objGraphics As Graphics = objForm.CreateGraphics()
            sngRatio = objGraphics.DpiX / 96.0!
        End Using
        If sngRatio <> 1.0! Then
            objForm.Scale(New SizeF(sngRatio, sngRatio))
        End If
    End Sub

    ''' <summary>
    ''' Puts the form at ptLocation when a form of szSize there lies on a screen; otherwise the
    ''' designer's place stays. With blnSetSize the form also takes szSize.
    ''' </summary>
    Friend Sub GP_FormAdjustLocation1(objForm As Form, ptLocation As Point, blnSetSize As Boolean, szSize As Size)
        For Each objScreen As Screen In Screen.AllScreens
            If objScreen.WorkingArea.Contains(New Rectangle(ptLocation, szSize)) = True Then
                objForm.StartPosition = FormStartPosition.Manual
                objForm.Location = ptLocation
                If blnSetSize = True Then
                    objForm.Size = szSize
                End If
                Exit Sub
            End If
        Next
    End Sub
End Module
