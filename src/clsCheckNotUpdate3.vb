''' <summary>
''' NotUpdate turns True when a check box, text box or numeric box of the form changes after the
''' form is shown. While it is True, closing the form asks first, and No keeps it open.
''' </summary>
Public Class clsCheckNotUpdate3
    Public Property NotUpdate As Boolean = False
    Private ReadOnly m_objOmitDoubleClick As clsOmitDoubleClick2
    Private ReadOnly m_strMessage As String

    ''' <summary>
    ''' strMessage is the question asked on closing; Nothing asks the default one.
    ''' </summary>
    Public Sub New(objForm As Form, objOmitDoubleClick As clsOmitDoubleClick2, strMessage As String)
        m_objOmitDoubleClick = objOmitDoubleClick
        m_strMessage = If(strMessage, "変更内容が登録されていません。" & vbNewLine & vbNewLine & "このまま終了しますか？")
        GP_AddHandler(objForm)
        AddHandler objForm.FormClosing, AddressOf Form_FormClosing
    End Sub

    Private Sub GP_AddHandler(objParent As Control)
        For Each objControl As Control In objParent.Controls
            If TypeOf objControl Is CheckBox Then
                AddHandler CType(objControl, CheckBox).CheckedChanged, AddressOf Control_Changed
            ElseIf TypeOf objControl Is NumericUpDown Then
                AddHandler CType(objControl, NumericUpDown).ValueChanged, AddressOf Control_Changed
            ElseIf TypeOf objControl Is TextBox Then
                AddHandler objControl.TextChanged, AddressOf Control_Changed
            Else
                GP_AddHandler(objControl)
            End If
        Next
    End Sub

    Private Sub Control_Changed(sender As Object, e As EventArgs)
        If m_objOmitDoubleClick.Shown = True Then
            Me.NotUpdate = True
        End If
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs)
        If Me.NotUpdate = True AndAlso MessageBox2.DialogShow(CType(sender, Form), m_strMessage, CType(sender, Form).Text, MessageBoxButtons.YesNo, _
                                                              MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> DialogResult.Yes Then
            e.Cancel = True
        End If
    End Sub
End Class
