' Stand-in (the vision library can't be had here): the library's image conversion control.
Namespace AxFVXCOMCHANGEIMAGELib
    Public Class AxFvxChangeImage
        Inherits AxFvxControl

        ''' <summary>
        ''' Binarizes src into dst at a fixed level: a pixel at or above it becomes white (255), any
        ''' other black (0); dst is a 1-bit image of src's size.
        ''' </summary>
        Public Sub FixedLevel(ByVal src As AxFvxImage, ByVal dst As AxFvxImage, ByVal level As Integer)
            src.CopyTo(dst)
            dst.BitPerPixel = 1
            For i As Integer = 0 To dst.Pixels.Length - 1
                dst.Pixels(i) = If(dst.Pixels(i) >= level, 255, 0)
            Next
        End Sub
    End Class
End Namespace
