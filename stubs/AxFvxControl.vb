' Stand-in (the vision library can't be had here): the base of every replacement for the
' library's ActiveX controls. A plain control that the designer places, hidden at run time like
' the library's controls that show nothing.
Public Class AxFvxControl
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Private m_intErrCode As Integer

    Public Sub New()
        Visible = False
    End Sub

    Public Property OcxState As AxHost.State

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    '他のコントロールに渡すオブジェクト
    Public Function GetOcx() As Object
        Return Me
    End Function

    '最後の処理のエラーコード(0は成功)
    Public Sub GetErrReport(ByRef code As Integer)
        code = m_intErrCode
    End Sub

    ''' <summary>
    ''' Runs one call of the library: a failure leaves its code for GetErrReport and is thrown on.
    ''' </summary>
    Protected Sub Attempt(ByVal work As Action)
        m_intErrCode = 0
        Try
            work()
        Catch exp As Exception
            m_intErrCode = exp.HResult
            Throw
        End Try
    End Sub
End Class
