' Stand-in (the vision library can't be had here): the library's performance counter control, and
' its calculation control, which frmMain only places on the form.
Namespace AxFVXCOMPERFORMANCECOUNTERLib
    Public Class AxFvxPerformanceCounter
        Inherits AxFvxControl

        Private ReadOnly m_Watch As New Stopwatch

        Public Sub StartCount()
            m_Watch.Restart()
        End Sub

        'StartCount からの時間(ms)
        Public Sub StopCount(ByRef ms As Double)
            ms = m_Watch.Elapsed.TotalMilliseconds
        End Sub
    End Class
End Namespace

Namespace AxFVXCOMCALCDATALib
    Public Class AxFvxCalcData
        Inherits AxFvxControl
    End Class
End Namespace
