''' <summary>
''' Runs the program's Sub Main while a WinForms timer posts the steps to the top form one per
''' tick, so a step can answer a modal box that the step before it opened, and each step comes
''' after the double-click time; the first waits until the dialog is shown. A failed step ends the
''' run: the open forms are then answered Yes one per tick, and the failure is thrown when Main
''' returns, as is a step left over.
''' </summary>
Friend Module DialogDriver
    Friend Sub RunMain(strArgs() As String, ParamArray objSteps() As Action)
        Dim objQueue As New Queue(Of Action)(objSteps)
        Dim objError As Exception = Nothing
        Dim objShown As Reflection.FieldInfo = GetType(dlgSetParam).GetField("g_objOmitDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        Using objTimer As New Timer With {.Interval = 700}
            AddHandler objTimer.Tick,
                Sub()
                    If Application.OpenForms.Count = 0 OrElse Application.OpenForms.OfType(Of dlgSetParam)().Any(
                        Function(f) CType(objShown.GetValue(f), clsOmitDoubleClick2).Shown = False) Then Exit Sub
                    Dim objStep As Action = Sub() TopForm.DialogResult = DialogResult.Yes
                    If objError Is Nothing AndAlso objQueue.Count <> 0 Then objStep = objQueue.Dequeue()
                    TopForm.BeginInvoke(Sub()
                                            Try
                                                objStep()
                                            Catch ex As Exception
                                                If objError Is Nothing Then objError = ex
                                            End Try
                                        End Sub)
                End Sub
            objTimer.Start()
            modMain.Main(strArgs)
        End Using
        If objError IsNot Nothing Then Throw New Exception(objError.Message, objError)
        Assert.True(objQueue.Count = 0, "the dialog closed before all steps ran")
    End Sub

    Friend ReadOnly Property TopForm As Form
        Get
            Return Application.OpenForms(Application.OpenForms.Count - 1)
        End Get
    End Property

    Friend ReadOnly Property Dialog As dlgSetParam
        Get
            Return Application.OpenForms.OfType(Of dlgSetParam)().Single()
        End Get
    End Property

    ''' <summary>A step that checks that the message box on top holds strText, and answers it.</summary>
    Friend Function Answer(strText As String, objResult As DialogResult) As Action
        Return Sub()
                   Dim objBox As Form = TopForm
                   Dim strShown As String = CStr(objBox.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(objBox))
                   Assert.Contains(strText, strShown)
                   objBox.DialogResult = objResult
               End Sub
    End Function

    ''' <summary>Raises a control's event as a user's click or drop does, through its On method.</summary>
    Friend Sub Raise(objControl As Control, strMethod As String, objArgs As EventArgs)
        objControl.GetType().GetMethod(strMethod, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(objControl, {objArgs})
    End Sub

    Friend Sub Click(objControl As Control)
        Raise(objControl, "OnClick", EventArgs.Empty)
    End Sub
End Module

''' <summary>Each test starts from the default settings and nothing registered.</summary>
Public MustInherit Class ProgramTest
    Protected Sub New()
        My.Settings.Reset()
        g_blnUpdateOption = False
    End Sub
End Class
