Imports System.Reflection

''' <summary>
''' Reaches frmMain as the user does: its controls by name, its handlers as their events call them.
''' </summary>
Module Helpers
    Public Function Ctl(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Public Sub Raise(ByVal form As Form, ByVal handler As String, Optional ByVal sender As Object = Nothing, Optional ByVal e As EventArgs = Nothing)
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {sender, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' The tests' files, in a folder of their own. Their names don't end in .bmp: Mono's file
    ''' dialog makes thumbnails of the .bmp files it lists and can deadlock when closed meanwhile.
    ''' </summary>
    Public Function DataFile(ByVal name As String) As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "distance-tests")).FullName & "/" & name & ".dat"
    End Function

    ''' <summary>
    ''' Writes a BMP file of w by h pixels, bottom-up, with a grey palette where bpp is 8 or less.
    ''' </summary>
    Public Function MakeBmp(ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal bpp As Integer, ByVal grey As Func(Of Integer, Integer, Integer)) As String
        Dim path As String = DataFile(name)
        Dim stride As Integer = ((w * bpp + 31) \ 32) * 4
        Dim colours As Integer = If(bpp <= 8, 1 << bpp, 0)
        Using writer As New IO.BinaryWriter(IO.File.Create(path))
            writer.Write(&H4D42US)
            writer.Write(54 + colours * 4 + stride * h)
            writer.Write(0)
            writer.Write(54 + colours * 4)
            writer.Write(40)
            writer.Write(w)
            writer.Write(h)
            writer.Write(1S)
            writer.Write(CShort(bpp))
            writer.Write(New Byte(23) {})
            For i As Integer = 0 To colours - 1
                Dim g As Byte = i * 255 \ (colours - 1)
                writer.Write(New Byte() {g, g, g, 0})
            Next
            For y As Integer = h - 1 To 0 Step -1
                Dim row(stride - 1) As Byte
                For x As Integer = 0 To w - 1
                    Dim v As Integer = grey(x, y)
                    If bpp = 24 Then
                        row(x * 3) = v : row(x * 3 + 1) = v : row(x * 3 + 2) = v
                    Else
                        row(x * bpp \ 8) = row(x * bpp \ 8) Or ((v >> (8 - bpp)) << (8 - bpp - x * bpp Mod 8))
                    End If
                Next
                writer.Write(row)
            Next
        End Using
        Return path
    End Function

    ''' <summary>
    ''' White, with black squares: A (40x40 at 50,60, with two 5x5 white holes), B (30x30 at
    ''' 300,200), C (10x10 at 400,400), D (2x2, under the default lower limit) and E (10x10 in the
    ''' top left corner, touching the border).
    ''' </summary>
    Public Function Scene(ByVal x As Integer, ByVal y As Integer) As Integer
        Dim inA As Boolean = x >= 50 And x < 90 And y >= 60 And y < 100 And Not (x >= 55 And x < 60 And y >= 65 And y < 70) And Not (x >= 80 And x < 85 And y >= 90 And y < 95)
        Dim inB As Boolean = x >= 300 And x < 330 And y >= 200 And y < 230
        Dim inC As Boolean = x >= 400 And x < 410 And y >= 400 And y < 410
        Dim inD As Boolean = x >= 200 And x < 202 And y >= 100 And y < 102
        Dim inE As Boolean = x < 10 And y < 10
        Return If(inA Or inB Or inC Or inD Or inE, 0, 255)
    End Function

    ''' <summary>
    ''' A frmMain, not shown (its Load, and so the licence check, never runs), left as Load leaves
    ''' it without a camera: the colour list filled, no region chosen, initialisation done.
    ''' </summary>
    Public Function Behind() As frmMain
        Dim form As New frmMain
        Ctl(Of ComboBox)(form, "cmbColor").Items.AddRange({"BLACK", "WHITE"})
        Ctl(Of ComboBox)(form, "cmbColor").SelectedIndex = 0
        form.m_ExeRegion.xs = -1 : form.m_ExeRegion.ys = -1 : form.m_ExeRegion.xe = -1 : form.m_ExeRegion.ye = -1
        form.m_blnInitialized = True
        Return form
    End Function

    '画像ファイル読込で path を開いたときのメッセージ
    Public Function Load(ByVal form As frmMain, ByVal path As String) As List(Of String)
        Return Answer(Sub() Raise(form, "btnLoadImage_Click"), PickFile(CType(Field(form, "_OpenFileDialog1"), FileDialog), path))
    End Function

    Public Function Loaded(ByVal path As String) As frmMain
        Dim form As frmMain = Behind()
        Assert.Empty(Load(form, path))
        Return form
    End Function

    'What the display shows a person
    Public Function Shot(ByVal form As frmMain) As Bitmap
        Dim display As Control = Ctl(Of Control)(form, "AxFvxDisplayEx1")
        Dim picture As New Bitmap(display.Width, display.Height)
        display.DrawToBitmap(picture, New Rectangle(Point.Empty, display.Size))
        Return picture
    End Function
End Module
