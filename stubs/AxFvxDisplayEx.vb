' Stand-in (the vision library's display, a renderer, is not rebuilt): paints the last image drawn,
' fitted to the control, and over it the overlay in the colours it was drawn with.
Namespace AxFVXCOMDISPLAYEXLib
    Public Class AxFvxDisplayEx
        Inherits AxFvxControl

        Private m_Image As Bitmap
        Private ReadOnly m_Overlay As New List(Of Action(Of Graphics))
        Public Property PenColor As Color = Color.Red
        Public Property FontColor As Color = Color.Red

        Public Sub New()
            Visible = True
        End Sub

        Public Sub CreateDisplay()
            BackColor = Color.Black
        End Sub

        Public Sub DrawImage(ByVal img As AxFvxImage)
            m_Image = Nothing
            If img.Pixels.Length > 0 Then
                Dim argb(img.Pixels.Length - 1) As Integer
                For i As Integer = 0 To argb.Length - 1
                    argb(i) = &HFF000000 Or img.Pixels(i) * &H10101
                Next
                m_Image = New Bitmap(img.ImageWidth, img.ImageHeight, Imaging.PixelFormat.Format32bppRgb)
                Dim data As Imaging.BitmapData = m_Image.LockBits(New Rectangle(Point.Empty, m_Image.Size), Imaging.ImageLockMode.WriteOnly, Imaging.PixelFormat.Format32bppRgb)
                Runtime.InteropServices.Marshal.Copy(argb, 0, data.Scan0, argb.Length)
                m_Image.UnlockBits(data)
            End If
            Invalidate()
        End Sub

        Public Sub ClearOverlay()
            m_Overlay.Clear()
            Invalidate()
        End Sub

        Public Sub DrawData(ByVal layer As Integer, ByVal rect As FvRectangle)
            AddRectangle(rect.xs, rect.ys, rect.xe, rect.ye)
        End Sub

        '外接矩形
        Public Sub DrawData(ByVal layer As Integer, ByVal blob As FvBlobResult)
            AddRectangle(blob.x_min, blob.y_min, blob.x_max, blob.y_max)
        End Sub

        Public Sub DrawData(ByVal layer As Integer, ByVal line As FvLineSegment)
            Dim pen As New Pen(PenColor)
            Dim xs As Single = line.xs, ys As Single = line.ys, xe As Single = line.xe, ye As Single = line.ye
            m_Overlay.Add(Sub(g) g.DrawLine(pen, xs, ys, xe, ye))
            Invalidate()
        End Sub

        Public Sub DrawText(ByVal layer As Integer, ByVal point As FvPoint, ByVal text As String)
            Dim brush As New SolidBrush(FontColor)
            Dim x As Single = point.x, y As Single = point.y
            m_Overlay.Add(Sub(g) g.DrawString(text, Font, brush, x, y))
            Invalidate()
        End Sub

        Private Sub AddRectangle(ByVal xs As Single, ByVal ys As Single, ByVal xe As Single, ByVal ye As Single)
            Dim pen As New Pen(PenColor)
            m_Overlay.Add(Sub(g) g.DrawRectangle(pen, xs, ys, xe - xs, ye - ys))
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If m_Image Is Nothing Then Return
            Dim scale As Single = Math.Min(Width / m_Image.Width, Height / m_Image.Height)
            e.Graphics.ScaleTransform(scale, scale)
            e.Graphics.DrawImage(m_Image, 0, 0, m_Image.Width, m_Image.Height)
            For Each item As Action(Of Graphics) In m_Overlay
                item(e.Graphics)
            Next
        End Sub
    End Class
End Namespace
