' Stand-in (the vision library can't be had here): the library's image buffer control. It holds a
' grey image as one byte a pixel, row by row from the top; a binarized image holds 0 and 255.
Namespace FVXCOMIMAGELib
    Public Enum FVXIMAGE_IMAGE_TYPE
        FVXIMAGE_IMAGE_TYPE_CHAR    '1～8bitグレイ
        FVXIMAGE_IMAGE_TYPE_RGB     'カラー
    End Enum
End Namespace

Namespace AxFVXCOMIMAGELib
    Public Class AxFvxImage
        Inherits AxFvxControl

        Public Pixels As Byte() = {}
        Public Property ImageType As FVXCOMIMAGELib.FVXIMAGE_IMAGE_TYPE
        Public Property BitPerPixel As Integer = 8
        Private m_intWidth As Integer
        Private m_intHeight As Integer

        Public Property ImageWidth As Integer
            Get
                Return m_intWidth
            End Get
            Set(ByVal value As Integer)
                Reshape(value, m_intHeight)
            End Set
        End Property

        Public Property ImageHeight As Integer
            Get
                Return m_intHeight
            End Get
            Set(ByVal value As Integer)
                Reshape(m_intWidth, value)
            End Set
        End Property

        ''' <summary>
        ''' Gives the buffer a new size, all black.
        ''' </summary>
        Public Sub Reshape(ByVal width As Integer, ByVal height As Integer)
            m_intWidth = width
            m_intHeight = height
            Pixels = New Byte(width * height - 1) {}
        End Sub

        Public Sub CopyTo(ByVal dst As AxFvxImage)
            dst.Reshape(m_intWidth, m_intHeight)
            Pixels.CopyTo(dst.Pixels, 0)
            dst.ImageType = ImageType
            dst.BitPerPixel = BitPerPixel
        End Sub
    End Class
End Namespace
