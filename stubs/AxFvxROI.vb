' Stand-in (the vision library can't be had here): the library's region of interest control. Its
' dialog shows the image and lets the user drag a rectangle on it.
Namespace AxFVXCOMROILib
    Public Class AxFvxROI
        Inherits AxFvxControl

        Public Property UsePoint As Boolean
        Private m_Rect As New FvRectangle
        Private m_ImageSize As Size

        Public Sub SetRectangle(ByVal rect As FvRectangle)
            m_Rect = New FvRectangle With {.xs = rect.xs, .ys = rect.ys, .xe = rect.xe, .ye = rect.ye}
        End Sub

        '矩形はドラッグした向きのまま
        Public Sub GetRectangle(ByRef rect As FvRectangle)
            rect.xs = m_Rect.xs : rect.ys = m_Rect.ys : rect.xe = m_Rect.xe : rect.ye = m_Rect.ye
        End Sub

        '幅と高さがあり画像の中にある矩形なら1
        Public Function CheckRectangle() As Integer
            Dim inside As Boolean = Math.Min(m_Rect.xs, m_Rect.xe) >= 0 And Math.Max(m_Rect.xs, m_Rect.xe) < m_ImageSize.Width _
                                    And Math.Min(m_Rect.ys, m_Rect.ye) >= 0 And Math.Max(m_Rect.ys, m_Rect.ye) < m_ImageSize.Height
            Return If(inside And m_Rect.xs <> m_Rect.xe And m_Rect.ys <> m_Rect.ye, 1, 0)
        End Function

        ''' <summary>
        ''' Shows img in a modal dialog where a rectangle is dragged; ret is 1 for OK, 0 for Cancel.
        ''' </summary>
        Public Sub MakeROIDialog(ByVal img As AxFvxImage, ByRef ret As Integer)
            m_ImageSize = New Size(img.ImageWidth, img.ImageHeight)
            Dim dragged As New FvRectangle With {.xs = m_Rect.xs, .ys = m_Rect.ys, .xe = m_Rect.xe, .ye = m_Rect.ye}
            Dim view As New AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx With {.Size = m_ImageSize}
            Dim btnOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(4, m_ImageSize.Height + 4)}
            Dim btnCancel As New Button With {.Text = "キャンセル", .DialogResult = DialogResult.Cancel, .Location = New Point(84, m_ImageSize.Height + 4)}
            Dim dlg As New Form With {.Text = "処理範囲設定", .FormBorderStyle = FormBorderStyle.FixedDialog, .AcceptButton = btnOK, .CancelButton = btnCancel,
                                      .ClientSize = New Size(Math.Max(m_ImageSize.Width, 170), m_ImageSize.Height + 32)}
            dlg.Controls.AddRange({view, btnOK, btnCancel})
            view.DrawImage(img)
            view.DrawData(0, dragged)
            AddHandler view.MouseDown, Sub(sender, e)
                                           dragged.xs = e.X : dragged.ys = e.Y : dragged.xe = e.X : dragged.ye = e.Y
                                       End Sub
            AddHandler view.MouseMove, Sub(sender, e)
                                           If e.Button <> MouseButtons.Left Then Return
                                           dragged.xe = e.X : dragged.ye = e.Y
                                           view.ClearOverlay()
                                           view.DrawData(0, dragged)
                                       End Sub
            If dlg.ShowDialog() = DialogResult.OK Then
                m_Rect = dragged
                ret = 1
            Else
                ret = 0
            End If
            dlg.Dispose()
        End Sub
    End Class
End Namespace
