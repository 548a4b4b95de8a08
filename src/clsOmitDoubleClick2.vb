''' <summary>
''' Keeps a form's handlers from acting twice. CheckDoubleClick returns True (ignore this event)
''' before the form is Shown, once OmitDoubleClick is set (registration has begun), and for an
''' event that comes within the double-click time of the last one it let through.
''' </summary>
Public Class clsOmitDoubleClick2
    Public Property Shown As Boolean = False
    Public Property OmitDoubleClick As Boolean = False
    Private m_dtLastEvent As DateTime = DateTime.MinValue

    ''' <summary>
    ''' blnEnabled is handed back through blnEnabledODC, which the form's handlers test first.
    ''' </summary>
    Public Sub New(objForm As Form, blnEnabled As Boolean, ByRef blnEnabledODC As Boolean)
        blnEnabledODC = blnEnabled
    End Sub

    ''' <summary>
    ''' With blnCheckOnly the event's time is not kept as the last one.
    ''' </summary>
    Public Function CheckDoubleClick(blnCheckOnly As Boolean) As Boolean
        If Me.Shown = False OrElse Me.OmitDoubleClick = True Then
            Return True
        End If
        Dim dtNow As DateTime = DateTime.Now
        If (dtNow - m_dtLastEvent).TotalMilliseconds < SystemInformation.DoubleClickTime Then
            Return True
        End If
        If blnCheckOnly = False Then
            m_dtLastEvent = dtNow
        End If
        Return False
    End Function
End Class
