Imports AxFVXCOMIMAGELib

''' <summary>
''' The jobs of shared/JOBS.md, each through frmMain's own handlers, behind the licence check.
''' </summary>
Public Class JobTests
    '512*480 の画像で x\2 の濃度
    Private Shared ReadOnly Ramp As Func(Of Integer, Integer, Integer) = Function(x, y) x \ 2

    ''' <summary>
    ''' Looks up the form's binarized image control by name; its Pixels array is row-major with a
    ''' width of 512, so index 512 is the first pixel of the second row.
    ''' </summary>
    Private Shared Function Bin(ByVal form As frmMain) As AxFvxImage
        Return Ctl(Of AxFvxImage)(form, "AxFvxImageBin")
    End Function

    <Fact>
    Public Sub Job1_LicenceRefusesEveryKey()
        Dim dlg As New frmLicence
        Dim stayedOpen As Boolean
        Dim result As DialogResult
        Dim said As List(Of String) = Answer(Sub() result = dlg.ShowDialog(),
                                             Sub(f)
                                                 Ctl(Of TextBox)(f, "txtKey").Text = "0123-4567-89AB"
                                                 ' The refusal message box opens inside this click
                                                 ' and runs its own modal loop; Answer's timer keeps
                                                 ' ticking there and closes it, so the click returns
                                                 ' and the Visible check below sees the dialog after
                                                 ' the refusal.
                                                 Ctl(Of Button)(f, "btnOK").PerformClick()
                                                 stayedOpen = f.Visible
                                                 Ctl(Of Button)(f, "btnCancel").PerformClick()
                                             End Sub)
        ' Exactly one message box is expected: the refusal of the key, with none for the Cancel
        ' that follows.
        Assert.Equal({"ライセンス認証: ライセンスが認証されませんでした。"}, said)
        Assert.True(stayedOpen)
        Assert.Equal(DialogResult.Cancel, result)
    End Sub

    <Fact>
    Public Sub Job2_CameraGrabsTheConfiguredFrameUntilClosed()
        ' A 256*240 source whose grey value equals x. The grab yields 512*480, so grabbed pixel i
        ' carries i\2; at level 100, pixel 199 gives 99 and goes to 0, and pixel 200 gives 100 and
        ' goes to 255.
        MakeBmp("frame", 256, 240, 24, Function(x, y) x)
        Dim conf As String = DataFile("camera")
        IO.File.WriteAllText(conf, "frame.dat" & vbCrLf)
        Dim dlg As New frmSelectVideoConfFile
        Dim result As DialogResult
        Assert.Empty(Answer(Sub() result = dlg.ShowDialog(),
                            Sub(f)
                                Ctl(Of TextBox)(f, "txtPath").Text = conf
                                Ctl(Of Button)(f, "btnOK").PerformClick()
                            End Sub))
        Assert.Equal(DialogResult.OK, result)
        Assert.Equal(conf, dlg.strVideoConfFilePath)

        'Load のデバイスオープン
        Dim form As frmMain = Behind()
        Dim video As AxFVXCOMVIDEOLib.AxFvxVideo = Ctl(Of AxFVXCOMVIDEOLib.AxFvxVideo)(form, "AxFvxVideo1")
        video.VideoConfFile = dlg.strVideoConfFilePath
        video.OpenDevice()
        ' The flag is private, so it is set by reflection to match the device opened just above.
        form.GetType().GetField("m_blnVideoOpened", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(form, True)

        Ctl(Of TextBox)(form, "txtBinLevel").Text = "100"
        Raise(form, "btnGrab_Click")
        Assert.Equal({512, 480}, {Bin(form).ImageWidth, Bin(form).ImageHeight})
        Assert.Equal({0, 255}, {Bin(form).Pixels(199), Bin(form).Pixels(200)})

        Raise(form, "frmMain_FormClosed", form, New FormClosedEventArgs(CloseReason.UserClosing))
        ' Raise reaches the handler through reflection, so the error the handler throws after
        ' FormClosed arrives wrapped in TargetInvocationException.
        Assert.Throws(Of Reflection.TargetInvocationException)(Sub() Raise(form, "btnGrab_Click"))
    End Sub

    <Fact>
    Public Sub Job3_DisplayShowsTheImageBinarizedAt128()
        Dim form As frmMain = Loaded(MakeBmp("ramp", 512, 480, 8, Ramp))
        Dim picture As Bitmap = Shot(form)
        ' Converts image coordinates to screenshot pixels, assuming the display fits the whole
        ' 512*480 image. Ramp x=250 gives 125, below 128, so it is black; x=262 gives 131, so it
        ' is white. Any row works because Ramp ignores y.
        Dim scale As Double = Math.Min(picture.Width / 512, picture.Height / 480)
        Assert.Equal(Color.Black.ToArgb(), picture.GetPixel(CInt(250 * scale), 100).ToArgb())
        Assert.Equal(Color.White.ToArgb(), picture.GetPixel(CInt(262 * scale), 100).ToArgb())
    End Sub

    <Fact>
    Public Sub Job4_LoadBinarizesGreyAndCopiesOneBitFiles()
        Dim form As frmMain = Loaded(MakeBmp("ramp", 512, 480, 8, Ramp))
        ' At the default level of 128, Ramp gives 127 at x=255, which goes to 0, and 128 at x=256,
        ' which goes to 255.
        Assert.Equal({0, 255}, {Bin(form).Pixels(255), Bin(form).Pixels(256)})

        ' Level 0 would turn every grey value into 255 if the image were binarized again, so the
        ' zeros that remain below prove the 1-bit file is copied as it is.
        Ctl(Of TextBox)(form, "txtBinLevel").Text = "0"
        Assert.Empty(Load(form, MakeBmp("checker", 512, 480, 1, Function(x, y) If((x + y) Mod 2 = 0, 0, 255))))
        ' In the checker, (x+y) Mod 2 picks the value: (0,0) gives 0, (1,0) gives 255, (0,1) at
        ' index 512 gives 255, and (1,1) at index 513 gives 0.
        Assert.Equal({0, 255, 255, 0}, {Bin(form).Pixels(0), Bin(form).Pixels(1), Bin(form).Pixels(512), Bin(form).Pixels(513)})
    End Sub

    <Fact>
    Public Sub Job4_LoadReportsFilesOfAnotherSizeOrKind()
        Dim form As frmMain = Behind()
        Dim notGrey As String = "error: 512*480 1/8bitグレイの画像ではありません"
        Assert.Equal({notGrey}, Load(form, MakeBmp("wide", 640, 480, 8, Function(x, y) 0)))
        ' The rejected 640-wide file leaves the binarized image at 512*480.
        Assert.Equal({512, 480}, {Bin(form).ImageWidth, Bin(form).ImageHeight})
        Assert.Equal({notGrey}, Load(form, MakeBmp("colour", 512, 480, 24, Ramp)))
        ' A 24-bit file gets the same message as a wrong size, while a 4-bit file gets a message
        ' of its own.
        Assert.Equal({"読込エラー: 1bit/8bit以外のbmpです"}, Load(form, MakeBmp("four", 512, 480, 4, Ramp)))

        Dim broken As String = DataFile("broken")
        IO.File.WriteAllText(broken, "not a bitmap")
        Dim said As List(Of String) = Load(form, broken)
        Assert.StartsWith("読み込み失敗: 読込みに失敗しました。(ErrCode=", said.Single())
        ' The error code reported for an unreadable file must be non-zero.
        Assert.DoesNotContain("ErrCode=0)", said.Single())
    End Sub

    <Fact>
    Public Sub Job5_ThresholdRebinarizesClampsAndTakesDigitsOnly()
        Dim form As frmMain = Loaded(MakeBmp("ramp", 512, 480, 8, Ramp))
        Dim box As TextBox = Ctl(Of TextBox)(form, "txtBinLevel")
        box.Text = "200"
        ' Level 200 splits between x=399, which gives 199, and x=400, which gives 200.
        Assert.Equal({0, 255}, {Bin(form).Pixels(399), Bin(form).Pixels(400)})
        box.Text = "300"
        ' Level 300 acts as 255: x=509 gives 254 and goes to 0, while x=510 gives 255 and goes to
        ' 255.
        Assert.Equal({0, 255}, {Bin(form).Pixels(509), Bin(form).Pixels(510)})

        Dim typed As New List(Of Boolean)
        For Each key As Char In {"7"c, ControlChars.Back, "a"c, "-"c}
            Dim e As New KeyPressEventArgs(key)
            Raise(form, "txtBinLevel_KeyPress", box, e)
            ' Handled = False means the key reaches the box, so digits and Backspace pass while
            ' letters and minus are dropped.
            typed.Add(Not e.Handled)
        Next
        Assert.Equal({True, True, False, False}, typed)
    End Sub

    <Fact>
    Public Sub Job6_SaveWritesTheBinarizedImage()
        Dim form As frmMain = Loaded(MakeBmp("ramp", 512, 480, 8, Ramp))
        ' Field walks up the base types until it finds this backing field, so the test holds the
        ' same dialog instance the handler opens.
        Dim saveDialog As FileDialog = CType(Field(form, "_SaveFileDialog1"), FileDialog)
        Dim saved As String = DataFile("saved")
        IO.File.Delete(saved)
        Assert.Empty(Answer(Sub() Raise(form, "btnSaveImage_Click"), PickFile(saveDialog, saved)))
        ' Reloads the written file into a fresh form and compares its binarized pixels with the
        ' form's own.
        Assert.Equal(Bin(form).Pixels, Bin(Loaded(saved)).Pixels)

        ' A path under /proc cannot be written, so the save handler must report its error box.
        Dim said As List(Of String) = Answer(Sub() Raise(form, "btnSaveImage_Click"), PickFile(saveDialog, "/proc/saved.dat"))
        Assert.StartsWith("保存失敗: 保存に失敗しました。(ErrCode=", said.Single())
    End Sub

    <Fact>
    Public Sub Job7_RegionDraggedBackwardsBoundsTheNextMeasure()
        Dim form As frmMain = Loaded(MakeBmp("scene", 512, 480, 8, AddressOf Scene))
        Dim said As List(Of String) = Answer(Sub() Raise(form, "btnExeRegion_Click"),
                                             Sub(f)
                                                 Dim view As Control = f.Controls.OfType(Of AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx)().Single()
                                                 ' Calls Control's protected mouse handlers through
                                                 ' reflection, so the display inside the region
                                                 ' dialog receives a drag from (420,420) up and left
                                                 ' to (290,190).
                                                 Dim mouse As Action(Of String, Integer, Integer) = Sub(name, x, y) GetType(Control).GetMethod(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(view, {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
                                                 mouse("OnMouseDown", 420, 420)
                                                 mouse("OnMouseMove", 290, 190)
                                                 f.AcceptButton.PerformClick()
                                             End Sub)
        ' The backward drag is stored with its smaller corner first: xs=290, ys=190, xe=420,
        ' ye=420.
        Assert.Equal({290.0, 190.0, 420.0, 420.0}, {form.m_ExeRegion.xs, form.m_ExeRegion.ys, form.m_ExeRegion.xe, form.m_ExeRegion.ye})
        Raise(form, "btnExecute_Click")
        ' Inside this region only 2 blobs are counted, where the whole image gives 3.
        Assert.Contains("検出個数 : 2", Ctl(Of TextBox)(form, "txtResult").Text)

        ' Cancel must leave the stored region unchanged.
        Answer(Sub() Raise(form, "btnExeRegion_Click"), Sub(f) f.CancelButton.PerformClick())
        Assert.Equal({290.0, 190.0, 420.0, 420.0}, {form.m_ExeRegion.xs, form.m_ExeRegion.ys, form.m_ExeRegion.xe, form.m_ExeRegion.ye})
    End Sub

    <Fact>
    Public Sub Job8_MeasureGivesTheDistanceOfTheTwoLargestBlobs()
        Dim form As frmMain = Loaded(MakeBmp("scene", 512, 480, 8, AddressOf Scene))
        Assert.Empty(Answer(Sub() Raise(form, "btnExecute_Click")))
        Dim lines As String() = Ctl(Of TextBox)(form, "txtResult").Text.Split({vbCrLf}, StringSplitOptions.None)
        Assert.Matches("^処理時間 : [0-9]+\.[0-9]{2}ms$", lines(0))
        ' Skip(1) drops the timing line. The distance follows from the centroids: dx = 314.5-69.5
        ' = 245 and dy = 214.5-79.5 = 135, and sqrt(60025+18225) = sqrt(78250) ≈ 279.73.
        Assert.Equal({"検出個数 : 3", "", "重心座標1 ( 69.5 , 79.5 )", "重心座標2 ( 314.5 , 214.5 )", "距離 : 279.73"}, lines.Skip(1))
    End Sub

    <Fact>
    Public Sub Job8_MeasureAppliesLimitsColourOrderAndBorderRule()
        Dim form As frmMain = Loaded(MakeBmp("scene", 512, 480, 8, AddressOf Scene))
        Dim result As TextBox = Ctl(Of TextBox)(form, "txtResult")
        Dim measure As Func(Of List(Of String)) = Function() Answer(Sub() Raise(form, "btnExecute_Click"))

        Ctl(Of TextBox)(form, "txtMinSize").Text = "0"
        ' A minimum area of 0 is rejected before any measuring.
        Assert.Equal({"パラメータエラー: 最小面積値は1以上の数値を設定してください"}, measure())
        Ctl(Of TextBox)(form, "txtMinSize").Text = "245760"
        ' 245760 is 512*480, the whole image, which does not stay below the maximum area.
        Assert.Equal({"パラメータエラー: 最小面積値＜最大面積値となるよう設定してください"}, measure())
        Ctl(Of TextBox)(form, "txtMinSize").Text = "1000"
        Assert.Equal({"エラー: ブローブが2つ以上見つかりませんでした｡"}, measure())
        ' Even when fewer than two blobs are found, the result box still shows the count.
        Assert.EndsWith("検出個数 : 1", result.Text)

        'D (4画素) は下限1で、縁に接する E は範囲接触許可で加わる
        Ctl(Of TextBox)(form, "txtMinSize").Text = "1"
        Ctl(Of CheckBox)(form, "chkWndTouch").Checked = True
        measure()
        Assert.Contains("検出個数 : 5", result.Text)

        'WHITE: 背景は縁に接するので、A の二つの穴
        Ctl(Of CheckBox)(form, "chkWndTouch").Checked = False
        Ctl(Of ComboBox)(form, "cmbColor").SelectedIndex = 1
        measure()
        Assert.Contains("検出個数 : 2", result.Text)
        Assert.EndsWith("距離 : 35.36", result.Text)

        '右下から上へ走査する順 (3) では C が0番
        Ctl(Of ComboBox)(form, "cmbColor").SelectedIndex = 0
        ' The handler is raised with rbtArrange3 as its sender, which selects the third scan
        ' order.
        Raise(form, "rbtArrange_Click", Ctl(Of RadioButton)(form, "rbtArrange3"))
        measure()
        Dim first As New FVDATASLib.FvBlobResult
        ' Result 0 is the first blob in the chosen order.
        Ctl(Of AxFVXCOMBLOBLib.AxFvxBlob)(form, "AxFvxBlob1").GetResult(0, first)
        Assert.Equal({404.5, 404.5}, {first.center_x, first.center_y})
    End Sub

    <Fact>
    Public Sub Job9_ClearEmptiesTheOverlayAndTheResult()
        Dim form As frmMain = Loaded(MakeBmp("scene", 512, 480, 8, AddressOf Scene))
        ' Counts strongly saturated pixels in the screenshot's square of side 480*scale. The grey
        ' image has zero saturation, so only the coloured overlay is counted.
        Dim coloured As Func(Of Integer) = Function()
                                               Dim picture As Bitmap = Shot(form)
                                               Dim side As Integer = CInt(480 * Math.Min(picture.Width / 512, picture.Height / 480))
                                               Return Enumerable.Range(0, side * side).Count(Function(i) picture.GetPixel(i Mod side, i \ side).GetSaturation() > 0.5)
                                           End Function
        Raise(form, "btnExecute_Click")
        Assert.NotEqual(0, coloured())
        Raise(form, "btnClear_Click")
        Assert.Equal(0, coloured())
        Assert.Equal("", Ctl(Of TextBox)(form, "txtResult").Text)
    End Sub

    <Fact>
    Public Sub Job10_ResizingKeepsTheResultBoxUnderTheDisplay()
        Dim form As frmMain = Behind()
        Dim display As Control = Ctl(Of Control)(form, "AxFvxDisplayEx1")
        Dim result As TextBox = Ctl(Of TextBox)(form, "txtResult")
        ' Makes the form 40 pixels wider and 30 pixels lower, so the resize handler has to re-lay
        ' the controls.
        form.Size = New Size(form.Width + 40, form.Height - 30)
        Assert.Equal(form.Width - display.Left - 20, display.Width)
        Assert.Equal(form.Height - display.Top - result.Height - 55, display.Height)
        ' The result box keeps the display's width and sits 10 pixels below its bottom edge.
        Assert.Equal({display.Width, display.Bottom + 10}, {result.Width, result.Top})
    End Sub
End Class
