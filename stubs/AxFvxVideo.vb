' Stand-in (the capture board, a device, is not rebuilt): the video configuration file names a
' BMP file, which each grab reads as the camera's frame.
Namespace AxFVXCOMVIDEOLib
    Public Class AxFvxVideo
        Inherits AxFvxControl

        Public Property VideoConfFile As String
        'カメラの画像(閉じている間はNothing)
        Private m_strFramePath As String

        ''' <summary>
        ''' Opens the device: the first line of the configuration file is the path of a BMP file,
        ''' absolute or relative to the configuration file.
        ''' </summary>
        Public Sub OpenDevice()
            Attempt(Sub()
                        Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(IO.Path.GetFullPath(VideoConfFile)), IO.File.ReadAllLines(VideoConfFile)(0).Trim())
                        AxFVXCOMFILEACCESSLib.AxFvxFileAccess.ReadBitmap(path, New AxFvxImage)
                        m_strFramePath = path
                    End Sub)
        End Sub

        Public Sub CloseDevice()
            m_strFramePath = Nothing
        End Sub

        'CCIR画像(512*480 8bitグレイ)
        Public Sub ChangeImageSize(ByVal img As AxFvxImage)
            img.Reshape(512, 480)
            img.BitPerPixel = 8
            img.ImageType = FVXCOMIMAGELib.FVXIMAGE_IMAGE_TYPE.FVXIMAGE_IMAGE_TYPE_CHAR
        End Sub

        '画像の大きさに合わせて最近傍で拡大縮小
        Public Sub GrabSync(ByVal img As AxFvxImage)
            Attempt(Sub()
                        Dim frame As New AxFvxImage
                        AxFVXCOMFILEACCESSLib.AxFvxFileAccess.ReadBitmap(m_strFramePath, frame)
                        For i As Integer = 0 To img.Pixels.Length - 1
                            Dim x As Integer = (i Mod img.ImageWidth) * frame.ImageWidth \ img.ImageWidth
                            Dim y As Integer = (i \ img.ImageWidth) * frame.ImageHeight \ img.ImageHeight
                            img.Pixels(i) = frame.Pixels(y * frame.ImageWidth + x)
                        Next
                    End Sub)
        End Sub
    End Class
End Namespace
