''' <summary>
''' Thresholds a grayscale image, from a capture board or a 512×480 bitmap file, into a binary
''' image, finds blobs inside a chosen region and reports the two largest with the distance between
''' their centres. Load runs the licence and video-config dialogs, opens and grabs from the device
''' when it can, then thresholds and draws whatever AxFvxImageOrg holds; a failed open or grab drops
''' to file-only use. The grab, file-load and threshold-text handlers refill AxFvxImageOrg and
''' AxFvxImageBin, and the ROI dialog, blob search and save all work on AxFvxImageBin. m_ExeRegion,
''' set through the ROI dialog, and m_intArrange, set by the radio buttons, carry state into
''' btnExecute_Click, which pushes them and the other parameters into AxFvxBlob1 through
''' ApplyChanges before Execute.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Passed to the ROI dialog as its starting rectangle and to the blob tool as the inspect area;
    ''' once btnExeRegion_Click stores a region, xs&lt;=xe and ys&lt;=ye hold.
    ''' </summary>
    Public m_ExeRegion As New FVDATASLib.FvRectangle           '処理範囲
    ''' <summary>
    ''' Digit taken from the name of the last clicked rbtArrange radio button, 0 to 7, and copied
    ''' into AxFvxBlob1.Arrange by ApplyChanges.
    ''' </summary>
    Public m_intArrange As Integer
    ''' <summary>
    ''' Stays False until Load has drawn both images; txtBinLevel_TextChanged rethresholds only once
    ''' it is True.
    ''' </summary>
    Public m_blnInitialized As Boolean = False
    ''' <summary>
    ''' True only after OpenDevice succeeds, so FormClosed calls CloseDevice just for a device that
    ''' was opened.
    ''' </summary>
    Private m_blnVideoOpened As Boolean
    Private m_strVideoConfFilePath As String
    ''' <summary>
    ''' Start folder for the open and save file dialogs, read once at load.
    ''' </summary>
    Private m_strDirectory As String
    ''' <summary>
    ''' The licence dialog must answer Yes or the program ends; the device is used only when a
    ''' config file was chosen, and the display is created after any grab, so the first picture
    ''' drawn is the grabbed one, or else whatever AxFvxImageOrg already holds.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dlgVideoConf As New frmSelectVideoConfFile
        Dim dlg3 As New frmLicence
        Dim intErrCode As Integer
        Dim exp As Exception


        '対象色
        With cmbColor
            .Items.Add("BLACK")
            .Items.Add("WHITE")
            .SelectedIndex = 0
        End With
        '配列
        rbtArrange0.Checked = True
        '配列初期化
        m_intArrange = 0

        'ビデオオープンフラグ初期化
        m_blnVideoOpened = False

        '取込みボタン初期化
        btnGrab.Enabled = False

        '初期化(右下座標=-1は未定義)
        m_ExeRegion.xs = -1
        m_ExeRegion.xe = -1
        m_ExeRegion.ys = -1
        m_ExeRegion.ye = -1

        'カレントディレクトリ取得
        m_strDirectory = IO.Directory.GetCurrentDirectory()


        'ライセンス認証ダイアログの起動
        If (dlg3.ShowDialog = Windows.Forms.DialogResult.Yes) Then
            'ビデオコンフィグファイルの選択
            m_strVideoConfFilePath = ""
            ' Cancelling leaves the path empty, which skips the whole device block below.
            If dlgVideoConf.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_strVideoConfFilePath = dlgVideoConf.strVideoConfFilePath
            End If

            '画像入力部の準備
            If m_strVideoConfFilePath.Length <> 0 Then
                'ビデオ初期化
                AxFvxVideo1.VideoConfFile = m_strVideoConfFilePath
                'デバイスオープン
                Try
                    AxFvxVideo1.OpenDevice()
                    ' Set once the device is open, so that CloseDevice runs even when the first grab fails.
                    m_blnVideoOpened = True
                Catch exp
                    ' GetErrReport fills intErrCode with the control's last error code for the
                    ' message.
                    AxFvxVideo1.GetErrReport(intErrCode)
                    MsgBox("キャプチャボードのオープンに失敗しました｡ ErrCode = " & intErrCode.ToString & vbCrLf & "画像ファイルのみの利用になります。", MsgBoxStyle.Exclamation, "エラー")
                    ' The device was not opened, so m_blnVideoOpened stays False and btnGrab stays
                    ' disabled.
                    GoTo InitDisplay
                End Try
                System.Threading.Thread.Sleep(350)

                '画像オリジナルバッファをCCIR画像に
                AxFvxVideo1.ChangeImageSize(AxFvxImageOrg.GetOcx)
                'ビデオ画像をオリジナルバッファにグラブ取込み
                Try
                    AxFvxVideo1.GrabSync(AxFvxImageOrg.GetOcx)
                Catch exp
                    AxFvxVideo1.GetErrReport(intErrCode)
                    MsgBox("ビデオの取込に失敗しました｡ ErrCode = " & intErrCode.ToString & vbCrLf & "画像ファイルのみの利用になります。", MsgBoxStyle.Exclamation, "エラー")
                    ' The device stays open here, so FormClosed still closes it, but grabbing is
                    ' never offered.
                    GoTo InitDisplay
                End Try

                ' Enabled only after both the open and the first grab succeed.
                btnGrab.Enabled = True
            End If
        Else
            End
        End If

        ' A failed open or grab comes on here: the program goes on with image files only.
InitDisplay:
        '表示枠の作成
        AxFvxDisplayEx1.CreateDisplay()
        'オリジナル画像表示
        AxFvxDisplayEx1.DrawImage(AxFvxImageOrg.GetOcx)

        'オリジナル画像を2値化画像に変換
        AxFvxChangeImage1.FixedLevel(AxFvxImageOrg.GetOcx, AxFvxImageBin.GetOcx, 128)
        '2値化画像の表示
        AxFvxDisplayEx1.DrawImage(AxFvxImageBin.GetOcx)

        '初期化完了
        m_blnInitialized = True
    End Sub
    ''' <summary>
    ''' Keeps the display filling the form with txtResult just below it at the same width; in the
    ''' minimized state the layout is left as it was.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim size As Size
        If Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            size = New Size()
            size.Width = Me.Width - AxFvxDisplayEx1.Left - 20
            size.Height = Me.Height - AxFvxDisplayEx1.Top - txtResult.Height - 55
            AxFvxDisplayEx1.Size = size
            txtResult.Width = AxFvxDisplayEx1.Width
            txtResult.Top = AxFvxDisplayEx1.Top + AxFvxDisplayEx1.Height + 10
        End If
    End Sub

    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If m_blnVideoOpened = True Then
            'デバイスクローズ
            AxFvxVideo1.CloseDevice()
        End If
    End Sub

    ''' <summary>
    ''' Relies on an open device; the button is enabled only after Load has opened it and grabbed
    ''' once.
    ''' </summary>
    Private Sub btnGrab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrab.Click
        Dim intBinLevel As Integer

        ' Empty or non-numeric text becomes 0, and the clamps below turn e.g. 300 into 255, so
        ' FixedLevel always gets 0 to 255.
        If Not Integer.TryParse(txtBinLevel.Text, intBinLevel) Then
            intBinLevel = 0
        End If
        'if the value out of range , change it to the max or min 
        If intBinLevel < 0 Then
            intBinLevel = 0
        End If
        If intBinLevel > 255 Then
            intBinLevel = 255
        End If

        '画像オリジナルバッファをCCIR画像に
        AxFvxVideo1.ChangeImageSize(AxFvxImageOrg.GetOcx)
        'ビデオ画像をオリジナルバッファにグラブ取込み
        AxFvxVideo1.GrabSync(AxFvxImageOrg.GetOcx)

        'オリジナル画像を2値化画像に変換
        AxFvxChangeImage1.FixedLevel(AxFvxImageOrg.GetOcx, AxFvxImageBin.GetOcx, intBinLevel)
        '2値化画像の表示
        AxFvxDisplayEx1.DrawImage(AxFvxImageBin.GetOcx)
    End Sub

    ''' <summary>
    ''' The binary image is redrawn at the end even when the dialog is cancelled or the format is
    ''' rejected, so a cancel simply repaints the current result.
    ''' </summary>
    Private Sub btnLoadImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadImage.Click
        Dim intBinLevel As Integer
        ' Same parse and clamp as in btnGrab_Click.
        If Not Integer.TryParse(txtBinLevel.Text, intBinLevel) Then
            intBinLevel = 0
        End If
        'if the value out of range , change it to the max or min 
        If intBinLevel < 0 Then
            intBinLevel = 0
        End If
        If intBinLevel > 255 Then
            intBinLevel = 255
        End If

        'ファイルダイアログの設定
        OpenFileDialog1.InitialDirectory = m_strDirectory
        OpenFileDialog1.Filter = "bitmap file(*.bmp)|*.bmp"
        OpenFileDialog1.DefaultExt = "*.bmp"

        '読込み
        Dim dlgResult As DialogResult = OpenFileDialog1.ShowDialog()
        If dlgResult = Windows.Forms.DialogResult.OK And (OpenFileDialog1.FileName.Length > 0) Then
            AxFvxFileAccess1.FilePath = OpenFileDialog1.FileName
            Try
                AxFvxFileAccess1.LoadBitmap(AxFvxImageOrg.GetOcx)
            Catch exp As Exception
                Dim ErrorCode As Integer
                AxFvxFileAccess1.GetErrReport(ErrorCode)
                MsgBox("読込みに失敗しました。(ErrCode=" + ErrorCode.ToString() + ")", MsgBoxStyle.Exclamation, "読み込み失敗")
                ' Leaves the buffers as LoadBitmap left them and skips the redraw.
                Exit Sub
            End Try

            '画像のサイズ、色に関する状況
            If AxFvxImageOrg.ImageType <> FVXCOMIMAGELib.FVXIMAGE_IMAGE_TYPE.FVXIMAGE_IMAGE_TYPE_CHAR Or _
                AxFvxImageOrg.ImageWidth <> 512 Or AxFvxImageOrg.ImageHeight <> 480 Then
                ' After the warning the image properties are forced to 8-bit 512×480, so the
                ' branch below then thresholds it as an 8-bit image.
                MsgBox("512*480 1/8bitグレイの画像ではありません", MsgBoxStyle.OkOnly, "error")
                AxFvxImageOrg.BitPerPixel = 8
                AxFvxImageOrg.ImageType = FVXCOMIMAGELib.FVXIMAGE_IMAGE_TYPE.FVXIMAGE_IMAGE_TYPE_CHAR
                AxFvxImageOrg.ImageWidth = 512
                AxFvxImageOrg.ImageHeight = 480
            End If
            'オリジナル画像を2値化画像に変換
            If AxFvxImageOrg.BitPerPixel = 1 Then
                AxFvxImageOrg.CopyTo(AxFvxImageBin.GetOcx)
            ElseIf AxFvxImageOrg.BitPerPixel = 8 Then
                AxFvxChangeImage1.FixedLevel(AxFvxImageOrg.GetOcx, AxFvxImageBin.GetOcx, intBinLevel)
            Else
                MsgBox("1bit/8bit以外のbmpです", MsgBoxStyle.OkOnly, "読込エラー")
            End If
        End If

        '2値化画像の表示
        AxFvxDisplayEx1.DrawImage(AxFvxImageBin.GetOcx)
    End Sub

    ''' <summary>
    ''' Saves the binary image, not the original; a cancel or an empty file name saves nothing.
    ''' </summary>
    Private Sub btnSaveImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveImage.Click
        'ファイルダイアログの設定
        SaveFileDialog1.InitialDirectory = m_strDirectory
        SaveFileDialog1.Filter = "bitmap file(*.bmp)|*.bmp"
        SaveFileDialog1.DefaultExt = "*.bmp"
        Dim dlgResult As DialogResult = SaveFileDialog1.ShowDialog()
        If dlgResult = Windows.Forms.DialogResult.OK And (SaveFileDialog1.FileName.Length > 0) Then
            AxFvxFileAccess1.FilePath = SaveFileDialog1.FileName
            Try
                AxFvxFileAccess1.SaveBitmap(AxFvxImageBin.GetOcx)
            Catch exp As Exception
                Dim ErrorCode As Integer
                AxFvxFileAccess1.GetErrReport(ErrorCode)
                MsgBox("保存に失敗しました。(ErrCode=" + ErrorCode.ToString() + ")", MsgBoxStyle.Exclamation, "保存失敗")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The dialog is drawn over the binary image starting from the current region; the result is
    ''' kept only when the dialog returns 1 and CheckRectangle reports 1, otherwise m_ExeRegion is
    ''' left unchanged.
    ''' </summary>
    Private Sub btnExeRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExeRegion.Click
        Dim dBuf As Double
        Dim intRet As Integer
        'ROI座標の設定
        AxFvxROI1.SetRectangle(m_ExeRegion)
        AxFvxROI1.UsePoint = False
        AxFvxROI1.MakeROIDialog(AxFvxImageBin.GetOcx, intRet)
        If intRet = 1 And AxFvxROI1.CheckRectangle = 1 Then
            AxFvxROI1.GetRectangle(m_ExeRegion)
            ' Corners dragged in reverse are swapped so each start is the smaller value, e.g.
            ' xs=300, xe=100 becomes xs=100, xe=300.
            If (m_ExeRegion.xe < m_ExeRegion.xs) Then
                dBuf = m_ExeRegion.xs
                m_ExeRegion.xs = m_ExeRegion.xe
                m_ExeRegion.xe = dBuf
            End If
            If (m_ExeRegion.ye < m_ExeRegion.ys) Then
                dBuf = m_ExeRegion.ys
                m_ExeRegion.ys = m_ExeRegion.ye
                m_ExeRegion.ye = dBuf
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rethresholds on every edit, so typing 1, 2, 8 redraws at levels 1, 12 and 128 in turn.
    ''' </summary>
    Private Sub txtBinLevel_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBinLevel.TextChanged
        Dim intBinLevel As Integer

        ' Same parse and clamp as in btnGrab_Click; an emptied box thresholds at 0.
        If Not Integer.TryParse(txtBinLevel.Text, intBinLevel) Then
            intBinLevel = 0
        End If
        'if the value out of range , change it to the max or min 
        If intBinLevel < 0 Then
            intBinLevel = 0
        End If
        If intBinLevel > 255 Then
            intBinLevel = 255
        End If

        '初期化完了時
        If m_blnInitialized = True Then
            'オリジナル画像を2値化画像に変換
            AxFvxChangeImage1.FixedLevel(AxFvxImageOrg.GetOcx, AxFvxImageBin.GetOcx, intBinLevel)
            '2値化画像の表示
            AxFvxDisplayEx1.DrawImage(AxFvxImageBin.GetOcx)
        End If
    End Sub

    ''' <summary>
    ''' Shared by the three numeric boxes: only digits and Backspace get through as typed keys, any
    ''' other key is marked handled and dropped, so a minus sign cannot be typed.
    ''' </summary>
    Private Sub txtBinLevel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBinLevel.KeyPress, txtMaxSize.KeyPress, txtMinSize.KeyPress
        If ("0"c <= e.KeyChar And e.KeyChar <= "9"c) _
                    Or (e.KeyChar = ControlChars.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Removes the drawn region, blob outlines, labels and line, but leaves the binary image and
    ''' all stored parameters.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        AxFvxDisplayEx1.ClearOverlay()
        txtResult.Text = ""
    End Sub

    '============================= private method
    Private Function ApplyChanges()
        ' -1 means a parameter was rejected and nothing was applied to the blob tool.
        Dim intRet As Integer = -1
        Dim intMaxSize As Integer
        Dim intMinSize As Integer

        ' A non-number leaves intMinSize at 0, which fails the < 1 test; with min 10 and an empty
        ' max box, intMaxSize is 0 and 10 >= 0 shows the second message.
        If Not Integer.TryParse(txtMinSize.Text, intMinSize) Or intMinSize < 1 Then
            MsgBox("最小面積値は1以上の数値を設定してください", MsgBoxStyle.OkOnly, "パラメータエラー")
        ElseIf Not Integer.TryParse(txtMaxSize.Text, intMaxSize) Or intMinSize >= intMaxSize Then
            MsgBox("最小面積値＜最大面積値となるよう設定してください", MsgBoxStyle.OkOnly, "パラメータエラー")
        Else
            ' 最大面積セット
            AxFvxBlob1.MinSize = intMinSize
            AxFvxBlob1.MaxSize = intMaxSize

            ' 対象の色設定
            If cmbColor.Text = "BLACK" Then
                AxFvxBlob1.Color = FVXCOMBLOBLib.COLOR_TYPE.BLACK
            Else
                AxFvxBlob1.Color = FVXCOMBLOBLib.COLOR_TYPE.WHITE
            End If

            '検索方法設定
            AxFvxBlob1.Arrange = m_intArrange
            '24.範囲接触許可
            If chkWndTouch.Checked = True Then
                AxFvxBlob1.WindowTouch = 1
            Else
                AxFvxBlob1.WindowTouch = 0
            End If

            ' 0 is returned only when every parameter above has been applied.
            intRet = 0
        End If

        ' The function declares no return type, so the Integer comes back as Object and
        ' btnExecute_Click compares it with -1.
        Return intRet
    End Function

    ''' <summary>
    ''' Runs the blob tool on the binary image inside m_ExeRegion, labels each blob with its index
    ''' at its centre, and joins the two largest with a red line whose length is reported.
    ''' </summary>
    Private Sub btnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        Dim resultBlob As New FVDATASLib.FvBlobResult
        Dim dTime As Double
        Dim intCount As Integer
        Dim ErrCode As Integer
        Dim point As New FVDATASLib.FvPoint
        Dim maximum As New FVDATASLib.FvBlobResult
        Dim secondLargest As New FVDATASLib.FvBlobResult
        Dim line As New FVDATASLib.FvLineSegment
        Dim dDistance As Double
        Dim i As Integer

        ' Nothing is cleared or run when a parameter was rejected.
        If ApplyChanges() = -1 Then
            Exit Sub
        End If

        AxFvxDisplayEx1.ClearOverlay()

        ' 処理範囲の設定
        AxFvxBlob1.SetInspectArea(m_ExeRegion)
        '処理範囲の表示
        AxFvxDisplayEx1.PenColor = System.Drawing.Color.FromArgb(255, 0, 0)
        AxFvxDisplayEx1.DrawData(0, m_ExeRegion)

        '-->ブロブ検出
        AxFvxPerformanceCounter1.StartCount()
        ' Only Execute lies between StartCount and StopCount; an exception leaves the method
        ' before StopCount and before any result text is written.
        Try
            AxFvxBlob1.Execute(AxFvxImageBin.GetOcx, intCount)
        Catch exp As Exception
            AxFvxBlob1.GetErrReport(ErrCode)
            MsgBox("エラー:" & ErrCode, MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End Try
        AxFvxPerformanceCounter1.StopCount(dTime)


        ' Written before the count check, so with fewer than two blobs the time and count still
        ' show beside the message.
        txtResult.Text = "処理時間 : " & Format(dTime, "0.00ms") & vbCrLf & "検出個数 : " & intCount
        AxFvxDisplayEx1.PenColor = System.Drawing.Color.FromArgb(0, 0, 255)
        AxFvxDisplayEx1.FontColor = System.Drawing.Color.FromArgb(192, 0, 192)
        If intCount >= 2 Then
            For i = 0 To intCount - 1
                '検出結果の取得
                AxFvxBlob1.GetResult(i, resultBlob)
                AxFvxDisplayEx1.DrawData(0, resultBlob)
                point.x = resultBlob.center_x
                point.y = resultBlob.center_y
                AxFvxDisplayEx1.DrawText(0, point, i.ToString)
                ' Keeps a running top two by area, a new largest pushing the old one down to
                ' second: areas 50, 80, 30, with both results starting smaller, end with maximum
                ' 80 and secondLargest 50; an area equal to the current maximum can only become
                ' second.
                If resultBlob.area > maximum.area Then
                    Call CopyBlobResult(secondLargest, maximum)
                    Call CopyBlobResult(maximum, resultBlob)
                ElseIf resultBlob.area > secondLargest.area Then
                    Call CopyBlobResult(secondLargest, resultBlob)
                End If
            Next
            line.xs = maximum.center_x
            line.ys = maximum.center_y
            line.xe = secondLargest.center_x
            line.ye = secondLargest.center_y
            AxFvxDisplayEx1.PenColor = System.Drawing.Color.FromArgb(255, 0, 0)
            AxFvxDisplayEx1.DrawData(0, line)
            ' Euclidean distance between the two centres, e.g. (10,20) and (13,24) give sqrt(9+16)
            ' = 5.00.
            dDistance = Math.Sqrt(((maximum.center_x - secondLargest.center_x) ^ 2 + (maximum.center_y - secondLargest.center_y) ^ 2))
            txtResult.Text += vbCrLf & vbCrLf & "重心座標1 ( " & Format(maximum.center_x, "0.0") & " , " & Format(maximum.center_y, "0.0") & " )" & vbCrLf & _
                                  "重心座標2 ( " & Format(secondLargest.center_x, "0.0") & " , " & Format(secondLargest.center_y, "0.0") & " )" & vbCrLf & _
                                  "距離 : " & Format(dDistance, "0.00")
        Else
            ' With zero or one blob only the region and any blob found are drawn; no line or
            ' distance is shown.
            MsgBox("ブローブが2つ以上見つかりませんでした｡", MsgBoxStyle.Exclamation, "エラー")
            Exit Sub
        End If


    End Sub

    ''' <summary>
    ''' Copies every field one by one so that maximum and secondLargest keep their values when GetResult
    ''' refills resultBlob on the next pass.
    ''' </summary>
    Sub CopyBlobResult(ByRef pDst As FVDATASLib.FvBlobResult, ByRef pSrc As FVDATASLib.FvBlobResult)
        ' Both parameters are ByRef, but only pDst is written, 21 fields one at a time.
        pDst.area = pSrc.area
        pDst.bounding_bottom_x = pSrc.bounding_bottom_x
        pDst.bounding_bottom_y = pSrc.bounding_bottom_y
        pDst.bounding_left_x = pSrc.bounding_left_x
        pDst.bounding_left_y = pSrc.bounding_left_y
        pDst.bounding_right_x = pSrc.bounding_right_x
        pDst.bounding_right_y = pSrc.bounding_right_y
        pDst.bounding_top_x = pSrc.bounding_top_x
        pDst.bounding_top_y = pSrc.bounding_top_y
        pDst.center_x = pSrc.center_x
        pDst.center_y = pSrc.center_y
        pDst.ellipse_angle = pSrc.ellipse_angle
        pDst.ellipse_long = pSrc.ellipse_long
        pDst.ellipse_short = pSrc.ellipse_short
        pDst.hole_num = pSrc.hole_num
        pDst.perim = pSrc.perim
        pDst.total_area = pSrc.total_area
        pDst.x_max = pSrc.x_max
        pDst.x_min = pSrc.x_min
        pDst.y_max = pSrc.y_max
        pDst.y_min = pSrc.y_min
    End Sub

    ''' <summary>
    ''' Takes the last character of the clicked button's name, so rbtArrange5 gives 5; sender.name
    ''' is resolved late-bound and each name must end in one digit.
    ''' </summary>
    Private Sub rbtArrange_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtArrange0.Click, rbtArrange1.Click, rbtArrange2.Click, rbtArrange3.Click, rbtArrange4.Click, _
    rbtArrange5.Click, rbtArrange6.Click, rbtArrange7.Click
        Dim strBuf As String

        strBuf = Microsoft.VisualBasic.Right(sender.name, 1)
        m_intArrange = Integer.Parse(strBuf)
    End Sub

End Class
