' Stand-in (the vision library can't be had here): the library's file access control, which reads
' and writes uncompressed BMP files.
Namespace AxFVXCOMFILEACCESSLib
    Public Class AxFvxFileAccess
        Inherits AxFvxControl

        Public Property FilePath As String

        Public Sub LoadBitmap(ByVal img As AxFvxImage)
            Attempt(Sub() ReadBitmap(FilePath, img))
        End Sub

        Public Sub SaveBitmap(ByVal img As AxFvxImage)
            Attempt(Sub() WriteBitmap(FilePath, img))
        End Sub

        ''' <summary>
        ''' Reads a BMP file into img as grey values: an indexed pixel through its palette, a 24 or
        ''' 32-bit one as the mean of its colours. Indexed files are of type CHAR, the others RGB.
        ''' </summary>
        Public Shared Sub ReadBitmap(ByVal path As String, ByVal img As AxFvxImage)
            Using reader As New IO.BinaryReader(IO.File.OpenRead(path))
                If reader.ReadUInt16() <> &H4D42 Then Throw New IO.InvalidDataException("BMPファイルではありません")
                reader.BaseStream.Position = 10
                Dim offset As Integer = reader.ReadInt32()
                Dim headerSize As Integer = reader.ReadInt32()
                Dim width As Integer = reader.ReadInt32()
                Dim height As Integer = reader.ReadInt32()
                reader.ReadInt16()
                Dim bpp As Integer = reader.ReadInt16()
                If reader.ReadInt32() <> 0 Or (bpp > 8 And bpp <> 24 And bpp <> 32) Then
                    Throw New IO.InvalidDataException("読めない形式のBMPファイルです")
                End If
                reader.BaseStream.Position = 46
                Dim colours As Integer = reader.ReadInt32()
                If colours = 0 And bpp <= 8 Then colours = 1 << bpp
                reader.BaseStream.Position = 14 + headerSize
                Dim palette(colours - 1) As Integer
                For i As Integer = 0 To colours - 1
                    Dim bgr As Byte() = reader.ReadBytes(4)
                    palette(i) = (CInt(bgr(0)) + bgr(1) + bgr(2)) \ 3
                Next

                reader.BaseStream.Position = offset
                img.Reshape(width, Math.Abs(height))
                img.BitPerPixel = bpp
                img.ImageType = If(bpp <= 8, FVXCOMIMAGELib.FVXIMAGE_IMAGE_TYPE.FVXIMAGE_IMAGE_TYPE_CHAR, FVXCOMIMAGELib.FVXIMAGE_IMAGE_TYPE.FVXIMAGE_IMAGE_TYPE_RGB)
                For row As Integer = 0 To img.ImageHeight - 1
                    Dim data As Byte() = reader.ReadBytes(((width * bpp + 31) \ 32) * 4)
                    '高さが正なら下の行から
                    Dim y As Integer = If(height > 0, img.ImageHeight - 1 - row, row)
                    For x As Integer = 0 To width - 1
                        Dim bit As Integer = x * bpp
                        If bpp <= 8 Then
                            img.Pixels(y * width + x) = palette((data(bit \ 8) >> (8 - bpp - bit Mod 8)) And ((1 << bpp) - 1))
                        Else
                            img.Pixels(y * width + x) = (CInt(data(bit \ 8)) + data(bit \ 8 + 1) + data(bit \ 8 + 2)) \ 3
                        End If
                    Next
                Next
            End Using
        End Sub

        ''' <summary>
        ''' Writes img as a grey BMP file: 1-bit when the image is, otherwise 8-bit.
        ''' </summary>
        Public Shared Sub WriteBitmap(ByVal path As String, ByVal img As AxFvxImage)
            Dim bpp As Integer = If(img.BitPerPixel = 1, 1, 8)
            Dim colours As Integer = 1 << bpp
            Dim stride As Integer = ((img.ImageWidth * bpp + 31) \ 32) * 4
            Dim offset As Integer = 54 + colours * 4
            Using writer As New IO.BinaryWriter(IO.File.Create(path))
                writer.Write(&H4D42US)
                writer.Write(offset + stride * img.ImageHeight)
                writer.Write(0)
                writer.Write(offset)
                writer.Write(40)
                writer.Write(img.ImageWidth)
                writer.Write(img.ImageHeight)
                writer.Write(1S)
                writer.Write(CShort(bpp))
                writer.Write(0)
                writer.Write(stride * img.ImageHeight)
                writer.Write(New Byte(7) {})
                writer.Write(colours)
                writer.Write(0)
                For i As Integer = 0 To colours - 1
                    Dim grey As Byte = i * 255 \ (colours - 1)
                    writer.Write(New Byte() {grey, grey, grey, 0})
                Next
                For y As Integer = img.ImageHeight - 1 To 0 Step -1
                    Dim data(stride - 1) As Byte
                    For x As Integer = 0 To img.ImageWidth - 1
                        Dim bit As Integer = x * bpp
                        data(bit \ 8) = data(bit \ 8) Or ((img.Pixels(y * img.ImageWidth + x) >> (8 - bpp)) << (8 - bpp - bit Mod 8))
                    Next
                    writer.Write(data)
                Next
            End Using
        End Sub
    End Class
End Namespace
