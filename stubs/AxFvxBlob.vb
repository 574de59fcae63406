' Stand-in (the vision library can't be had here): the library's blob analysis control, which
' labels the connected pixels of one colour in a binarized image and measures each blob.
Namespace FVXCOMBLOBLib
    Public Enum COLOR_TYPE
        BLACK
        WHITE
    End Enum
End Namespace

Namespace AxFVXCOMBLOBLib
    Public Class AxFvxBlob
        Inherits AxFvxControl

        Public Property MinSize As Integer
        Public Property MaxSize As Integer
        Public Property Color As FVXCOMBLOBLib.COLOR_TYPE
        '番号付けの走査順: 4=列が先, 1=xが降順, 2=yが降順
        Public Property Arrange As Integer
        '0: 範囲の縁に接するブローブを除く
        Public Property WindowTouch As Integer
        Private m_Area As New FvRectangle With {.xs = -1, .ys = -1, .xe = -1, .ye = -1}
        Private m_Results As New List(Of FvBlobResult)

        '検査範囲(すべて-1なら画像全体)
        Public Sub SetInspectArea(ByVal rect As FvRectangle)
            m_Area = New FvRectangle With {.xs = rect.xs, .ys = rect.ys, .xe = rect.xe, .ye = rect.ye}
        End Sub

        Public Sub Execute(ByVal img As AxFvxImage, ByRef count As Integer)
            Dim found As List(Of FvBlobResult) = Nothing
            Attempt(Sub() found = Label(img))
            m_Results = found
            count = found.Count
        End Sub

        Public Sub GetResult(ByVal index As Integer, ByRef result As FvBlobResult)
            result = m_Results(index)
        End Sub

        ''' <summary>
        ''' Labels the 8-connected pixels of Color inside the inspection area and keeps the blobs
        ''' that pass the size and border rules, numbered in the scan order of Arrange.
        ''' </summary>
        Private Function Label(ByVal img As AxFvxImage) As List(Of FvBlobResult)
            Dim whole As Boolean = m_Area.xs = -1 And m_Area.ys = -1 And m_Area.xe = -1 And m_Area.ye = -1
            Dim x0 As Integer = If(whole, 0, Math.Max(0, CInt(m_Area.xs)))
            Dim y0 As Integer = If(whole, 0, Math.Max(0, CInt(m_Area.ys)))
            Dim w As Integer = If(whole, img.ImageWidth, Math.Min(img.ImageWidth, CInt(m_Area.xe) + 1)) - x0
            Dim h As Integer = If(whole, img.ImageHeight, Math.Min(img.ImageHeight, CInt(m_Area.ye) + 1)) - y0
            Dim blobs As New SortedList(Of Long, FvBlobResult)
            If w <= 0 Or h <= 0 Then Return New List(Of FvBlobResult)

            Dim lab(w * h - 1) As Integer
            Dim ofColor As Func(Of Integer, Boolean) = Function(p) (img.Pixels((y0 + p \ w) * img.ImageWidth + x0 + p Mod w) <> 0) = (Color = FVXCOMBLOBLib.COLOR_TYPE.WHITE)
            For start As Integer = 0 To lab.Length - 1
                If lab(start) <> 0 OrElse Not ofColor(start) Then Continue For
                Dim id As Integer = start + 1
                Dim pixels As List(Of Integer) = Flood(w, h, start, lab, id, ofColor, True)
                Dim xMin As Integer = w, yMin As Integer = h, xMax As Integer = -1, yMax As Integer = -1
                Dim sx As Double = 0, sy As Double = 0, sxx As Double = 0, syy As Double = 0, sxy As Double = 0
                Dim key As Long = Long.MaxValue
                Dim blob As New FvBlobResult With {.area = pixels.Count}
                For Each p As Integer In pixels
                    Dim x As Integer = p Mod w, y As Integer = p \ w
                    sx += x : sy += y : sxx += x * x : syy += y * y : sxy += x * y
                    If x < xMin Then xMin = x : blob.bounding_left_x = x0 + x : blob.bounding_left_y = y0 + y
                    If x > xMax Then xMax = x : blob.bounding_right_x = x0 + x : blob.bounding_right_y = y0 + y
                    If y < yMin Then yMin = y : blob.bounding_top_x = x0 + x : blob.bounding_top_y = y0 + y
                    If y > yMax Then yMax = y : blob.bounding_bottom_x = x0 + x : blob.bounding_bottom_y = y0 + y
                    '周囲長: 他の画素に面する辺の数
                    blob.perim += 4 - If(x > 0 AndAlso lab(p - 1) = id, 1, 0) - If(x < w - 1 AndAlso lab(p + 1) = id, 1, 0) _
                                    - If(y > 0 AndAlso lab(p - w) = id, 1, 0) - If(y < h - 1 AndAlso lab(p + w) = id, 1, 0)
                    Dim ax As Long = If((Arrange And 1) <> 0, -x, x), ay As Long = If((Arrange And 2) <> 0, -y, y)
                    key = Math.Min(key, If((Arrange And 4) <> 0, ax * 65536 + ay, ay * 65536 + ax))
                Next
                If MinSize > blob.area Or blob.area > MaxSize Then Continue For
                If WindowTouch = 0 And (xMin = 0 Or yMin = 0 Or xMax = w - 1 Or yMax = h - 1) Then Continue For

                '穴: 外接矩形の中でブローブ以外の画素のうち、矩形の縁に届かない4連結の塊
                Dim bw As Integer = xMax - xMin + 1, bh As Integer = yMax - yMin + 1
                Dim inBox(bw * bh - 1) As Integer
                Dim notBlob As Func(Of Integer, Boolean) = Function(k) lab((yMin + k \ bw) * w + xMin + k Mod bw) <> id
                blob.total_area = blob.area
                For k As Integer = 0 To inBox.Length - 1
                    If inBox(k) <> 0 OrElse Not notBlob(k) Then Continue For
                    Dim region As List(Of Integer) = Flood(bw, bh, k, inBox, 1, notBlob, False)
                    If region.Exists(Function(q) q Mod bw = 0 Or q \ bw = 0 Or q Mod bw = bw - 1 Or q \ bw = bh - 1) Then Continue For
                    blob.hole_num += 1
                    blob.total_area += region.Count
                Next

                '等価楕円: 2次モーメントから
                Dim n As Integer = pixels.Count
                Dim mu20 As Double = sxx / n - (sx / n) ^ 2, mu02 As Double = syy / n - (sy / n) ^ 2, mu11 As Double = sxy / n - sx * sy / n ^ 2
                Dim root As Double = Math.Sqrt(((mu20 - mu02) / 2) ^ 2 + mu11 ^ 2)
                blob.ellipse_long = 4 * Math.Sqrt((mu20 + mu02) / 2 + root)
                blob.ellipse_short = 4 * Math.Sqrt(Math.Max(0, (mu20 + mu02) / 2 - root))
                blob.ellipse_angle = Math.Atan2(2 * mu11, mu20 - mu02) / 2 * 180 / Math.PI
                blob.center_x = x0 + sx / n
                blob.center_y = y0 + sy / n
                blob.x_min = x0 + xMin : blob.x_max = x0 + xMax
                blob.y_min = y0 + yMin : blob.y_max = y0 + yMax
                blobs.Add(key, blob)
            Next
            Return blobs.Values.ToList()
        End Function

        ''' <summary>
        ''' Marks with id, in lab, every pixel of a w by h grid that is reached from start through
        ''' pixels that take() accepts and lab leaves at 0 (8- or 4-connected), and lists them.
        ''' </summary>
        Private Shared Function Flood(ByVal w As Integer, ByVal h As Integer, ByVal start As Integer, ByVal lab As Integer(), ByVal id As Integer, ByVal take As Func(Of Integer, Boolean), ByVal eight As Boolean) As List(Of Integer)
            Dim found As New List(Of Integer) From {start}
            lab(start) = id
            Dim i As Integer = 0
            While i < found.Count
                Dim x As Integer = found(i) Mod w, y As Integer = found(i) \ w
                i += 1
                For dy As Integer = -1 To 1
                    For dx As Integer = -1 To 1
                        Dim nx As Integer = x + dx, ny As Integer = y + dy
                        If (eight Or dx = 0 Or dy = 0) AndAlso nx >= 0 AndAlso ny >= 0 AndAlso nx < w AndAlso ny < h _
                                AndAlso lab(ny * w + nx) = 0 AndAlso take(ny * w + nx) Then
                            lab(ny * w + nx) = id
                            found.Add(ny * w + nx)
                        End If
                    Next
                Next
            End While
            Return found
        End Function
    End Class
End Namespace
