''' <summary>
''' A group box painted with its own border color and a title in its own font and color.
''' </summary>
Public Class ColoredGroupBox2
    Inherits GroupBox

    Public Property BorderColor As Color = SystemColors.ControlDark
    Public Property TitleFont As Font = Control.DefaultFont
    Public Property TitleForeColor As Color = SystemColors.ControlText
    Public Property TitleText As String = String.Empty

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim szTitle As Size = TextRenderer.MeasureText(Me.TitleText, Me.TitleFont)
        Using objPen As New Pen(Me.BorderColor)
            e.Graphics.DrawRectangle(objPen, 0, szTitle.Height \ 2, Me.Width - 1, Me.Height - szTitle.Height \ 2 - 1)
        End Using
        TextRenderer.DrawText(e.Graphics, Me.TitleText, Me.TitleFont, New Point(6, 0), Me.TitleForeColor, Me.BackColor)
    End Sub
End Class
