<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.AxFvxDisplayEx1 = New AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx
        Me.btnGrab = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.btnLoadImage = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtBinLevel = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkWndTouch = New System.Windows.Forms.CheckBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnExeRegion = New System.Windows.Forms.Button
        Me.gbxArrange = New System.Windows.Forms.GroupBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.rbtArrange7 = New System.Windows.Forms.RadioButton
        Me.rbtArrange3 = New System.Windows.Forms.RadioButton
        Me.rbtArrange6 = New System.Windows.Forms.RadioButton
        Me.rbtArrange2 = New System.Windows.Forms.RadioButton
        Me.rbtArrange5 = New System.Windows.Forms.RadioButton
        Me.rbtArrange4 = New System.Windows.Forms.RadioButton
        Me.rbtArrange1 = New System.Windows.Forms.RadioButton
        Me.rbtArrange0 = New System.Windows.Forms.RadioButton
        Me.cmbColor = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMinSize = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMaxSize = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.AxFvxFileAccess1 = New AxFVXCOMFILEACCESSLib.AxFvxFileAccess
        Me.AxFvxImageOrg = New AxFVXCOMIMAGELib.AxFvxImage
        Me.AxFvxImageBin = New AxFVXCOMIMAGELib.AxFvxImage
        Me.AxFvxChangeImage1 = New AxFVXCOMCHANGEIMAGELib.AxFvxChangeImage
        Me.AxFvxBlob1 = New AxFVXCOMBLOBLib.AxFvxBlob
        Me.AxFvxVideo1 = New AxFVXCOMVIDEOLib.AxFvxVideo
        Me.AxFvxPerformanceCounter1 = New AxFVXCOMPERFORMANCECOUNTERLib.AxFvxPerformanceCounter
        Me.AxFvxCalcData1 = New AxFVXCOMCALCDATALib.AxFvxCalcData
        Me.AxFvxROI1 = New AxFVXCOMROILib.AxFvxROI
        Me.txtResult = New System.Windows.Forms.TextBox
        Me.btnSaveImage = New System.Windows.Forms.Button
        Me.btnExecute = New System.Windows.Forms.Button
        CType(Me.AxFvxDisplayEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.gbxArrange.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxFileAccess1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxImageOrg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxImageBin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxChangeImage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxBlob1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxVideo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxPerformanceCounter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxCalcData1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AxFvxROI1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AxFvxDisplayEx1
        '
        Me.AxFvxDisplayEx1.Enabled = True
        Me.AxFvxDisplayEx1.Location = New System.Drawing.Point(226, 12)
        Me.AxFvxDisplayEx1.Name = "AxFvxDisplayEx1"
        Me.AxFvxDisplayEx1.OcxState = CType(resources.GetObject("AxFvxDisplayEx1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxDisplayEx1.Size = New System.Drawing.Size(529, 497)
        Me.AxFvxDisplayEx1.TabIndex = 0
        '
        'btnGrab
        '
        Me.btnGrab.Location = New System.Drawing.Point(12, 12)
        Me.btnGrab.Name = "btnGrab"
        Me.btnGrab.Size = New System.Drawing.Size(101, 38)
        Me.btnGrab.TabIndex = 1
        Me.btnGrab.Text = "取込"
        Me.btnGrab.UseVisualStyleBackColor = True
        '
        'btnLoadImage
        '
        Me.btnLoadImage.Location = New System.Drawing.Point(119, 12)
        Me.btnLoadImage.Name = "btnLoadImage"
        Me.btnLoadImage.Size = New System.Drawing.Size(101, 38)
        Me.btnLoadImage.TabIndex = 2
        Me.btnLoadImage.Text = "画像ファイル読込"
        Me.btnLoadImage.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtBinLevel)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 54)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "2値化設定"
        '
        'txtBinLevel
        '
        Me.txtBinLevel.Location = New System.Drawing.Point(107, 21)
        Me.txtBinLevel.Name = "txtBinLevel"
        Me.txtBinLevel.Size = New System.Drawing.Size(47, 19)
        Me.txtBinLevel.TabIndex = 1
        Me.txtBinLevel.Text = "128"
        Me.txtBinLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "2値化しきい値"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkWndTouch)
        Me.GroupBox2.Controls.Add(Me.btnClear)
        Me.GroupBox2.Controls.Add(Me.btnExeRegion)
        Me.GroupBox2.Controls.Add(Me.gbxArrange)
        Me.GroupBox2.Controls.Add(Me.cmbColor)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtMinSize)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtMaxSize)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 116)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(208, 265)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "重心距離設定"
        '
        'chkWndTouch
        '
        Me.chkWndTouch.AutoSize = True
        Me.chkWndTouch.Location = New System.Drawing.Point(15, 211)
        Me.chkWndTouch.Name = "chkWndTouch"
        Me.chkWndTouch.Size = New System.Drawing.Size(96, 16)
        Me.chkWndTouch.TabIndex = 19
        Me.chkWndTouch.Text = "範囲接触許可"
        Me.chkWndTouch.UseVisualStyleBackColor = True
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(5, 233)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(98, 26)
        Me.btnClear.TabIndex = 18
        Me.btnClear.Text = "クリア"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnExeRegion
        '
        Me.btnExeRegion.Location = New System.Drawing.Point(104, 233)
        Me.btnExeRegion.Name = "btnExeRegion"
        Me.btnExeRegion.Size = New System.Drawing.Size(98, 26)
        Me.btnExeRegion.TabIndex = 17
        Me.btnExeRegion.Text = "処理範囲設定"
        Me.btnExeRegion.UseVisualStyleBackColor = True
        '
        'gbxArrange
        '
        Me.gbxArrange.Controls.Add(Me.PictureBox8)
        Me.gbxArrange.Controls.Add(Me.PictureBox7)
        Me.gbxArrange.Controls.Add(Me.PictureBox6)
        Me.gbxArrange.Controls.Add(Me.PictureBox5)
        Me.gbxArrange.Controls.Add(Me.PictureBox4)
        Me.gbxArrange.Controls.Add(Me.PictureBox3)
        Me.gbxArrange.Controls.Add(Me.PictureBox2)
        Me.gbxArrange.Controls.Add(Me.PictureBox1)
        Me.gbxArrange.Controls.Add(Me.rbtArrange7)
        Me.gbxArrange.Controls.Add(Me.rbtArrange3)
        Me.gbxArrange.Controls.Add(Me.rbtArrange6)
        Me.gbxArrange.Controls.Add(Me.rbtArrange2)
        Me.gbxArrange.Controls.Add(Me.rbtArrange5)
        Me.gbxArrange.Controls.Add(Me.rbtArrange4)
        Me.gbxArrange.Controls.Add(Me.rbtArrange1)
        Me.gbxArrange.Controls.Add(Me.rbtArrange0)
        Me.gbxArrange.Location = New System.Drawing.Point(6, 120)
        Me.gbxArrange.Name = "gbxArrange"
        Me.gbxArrange.Size = New System.Drawing.Size(196, 83)
        Me.gbxArrange.TabIndex = 9
        Me.gbxArrange.TabStop = False
        Me.gbxArrange.Text = "ラベリング"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(171, 53)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox8.TabIndex = 21
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(120, 53)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox7.TabIndex = 26
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(74, 53)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox6.TabIndex = 25
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(25, 53)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox5.TabIndex = 24
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(171, 18)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox4.TabIndex = 23
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(120, 18)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox3.TabIndex = 22
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(74, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox2.TabIndex = 21
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(25, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(23, 22)
        Me.PictureBox1.TabIndex = 20
        Me.PictureBox1.TabStop = False
        '
        'rbtArrange7
        '
        Me.rbtArrange7.AutoSize = True
        Me.rbtArrange7.Location = New System.Drawing.Point(152, 53)
        Me.rbtArrange7.Name = "rbtArrange7"
        Me.rbtArrange7.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange7.TabIndex = 19
        Me.rbtArrange7.TabStop = True
        Me.rbtArrange7.UseVisualStyleBackColor = True
        '
        'rbtArrange3
        '
        Me.rbtArrange3.AutoSize = True
        Me.rbtArrange3.Location = New System.Drawing.Point(152, 18)
        Me.rbtArrange3.Name = "rbtArrange3"
        Me.rbtArrange3.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange3.TabIndex = 3
        Me.rbtArrange3.TabStop = True
        Me.rbtArrange3.UseVisualStyleBackColor = True
        '
        'rbtArrange6
        '
        Me.rbtArrange6.AutoSize = True
        Me.rbtArrange6.Location = New System.Drawing.Point(104, 53)
        Me.rbtArrange6.Name = "rbtArrange6"
        Me.rbtArrange6.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange6.TabIndex = 18
        Me.rbtArrange6.TabStop = True
        Me.rbtArrange6.UseVisualStyleBackColor = True
        '
        'rbtArrange2
        '
        Me.rbtArrange2.AutoSize = True
        Me.rbtArrange2.Location = New System.Drawing.Point(104, 18)
        Me.rbtArrange2.Name = "rbtArrange2"
        Me.rbtArrange2.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange2.TabIndex = 2
        Me.rbtArrange2.TabStop = True
        Me.rbtArrange2.UseVisualStyleBackColor = True
        '
        'rbtArrange5
        '
        Me.rbtArrange5.AutoSize = True
        Me.rbtArrange5.Location = New System.Drawing.Point(54, 53)
        Me.rbtArrange5.Name = "rbtArrange5"
        Me.rbtArrange5.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange5.TabIndex = 17
        Me.rbtArrange5.TabStop = True
        Me.rbtArrange5.UseVisualStyleBackColor = True
        '
        'rbtArrange4
        '
        Me.rbtArrange4.AutoSize = True
        Me.rbtArrange4.Location = New System.Drawing.Point(9, 53)
        Me.rbtArrange4.Name = "rbtArrange4"
        Me.rbtArrange4.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange4.TabIndex = 16
        Me.rbtArrange4.TabStop = True
        Me.rbtArrange4.UseVisualStyleBackColor = True
        '
        'rbtArrange1
        '
        Me.rbtArrange1.AutoSize = True
        Me.rbtArrange1.Location = New System.Drawing.Point(54, 18)
        Me.rbtArrange1.Name = "rbtArrange1"
        Me.rbtArrange1.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange1.TabIndex = 1
        Me.rbtArrange1.TabStop = True
        Me.rbtArrange1.UseVisualStyleBackColor = True
        '
        'rbtArrange0
        '
        Me.rbtArrange0.AutoSize = True
        Me.rbtArrange0.Location = New System.Drawing.Point(9, 18)
        Me.rbtArrange0.Name = "rbtArrange0"
        Me.rbtArrange0.Size = New System.Drawing.Size(14, 13)
        Me.rbtArrange0.TabIndex = 0
        Me.rbtArrange0.TabStop = True
        Me.rbtArrange0.UseVisualStyleBackColor = True
        '
        'cmbColor
        '
        Me.cmbColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbColor.FormattingEnabled = True
        Me.cmbColor.Location = New System.Drawing.Point(97, 85)
        Me.cmbColor.Name = "cmbColor"
        Me.cmbColor.Size = New System.Drawing.Size(105, 20)
        Me.cmbColor.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(50, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "対象色"
        '
        'txtMinSize
        '
        Me.txtMinSize.Location = New System.Drawing.Point(97, 53)
        Me.txtMinSize.Name = "txtMinSize"
        Me.txtMinSize.Size = New System.Drawing.Size(74, 19)
        Me.txtMinSize.TabIndex = 5
        Me.txtMinSize.Text = "5"
        Me.txtMinSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "面積下限値"
        '
        'txtMaxSize
        '
        Me.txtMaxSize.Location = New System.Drawing.Point(97, 25)
        Me.txtMaxSize.Name = "txtMaxSize"
        Me.txtMaxSize.Size = New System.Drawing.Size(74, 19)
        Me.txtMaxSize.TabIndex = 3
        Me.txtMaxSize.Text = "245760"
        Me.txtMaxSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "面積上限値"
        '
        'AxFvxFileAccess1
        '
        Me.AxFvxFileAccess1.Enabled = True
        Me.AxFvxFileAccess1.Location = New System.Drawing.Point(251, 489)
        Me.AxFvxFileAccess1.Name = "AxFvxFileAccess1"
        Me.AxFvxFileAccess1.OcxState = CType(resources.GetObject("AxFvxFileAccess1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxFileAccess1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxFileAccess1.TabIndex = 5
        '
        'AxFvxImageOrg
        '
        Me.AxFvxImageOrg.Enabled = True
        Me.AxFvxImageOrg.Location = New System.Drawing.Point(289, 489)
        Me.AxFvxImageOrg.Name = "AxFvxImageOrg"
        Me.AxFvxImageOrg.OcxState = CType(resources.GetObject("AxFvxImageOrg.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxImageOrg.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxImageOrg.TabIndex = 6
        '
        'AxFvxImageBin
        '
        Me.AxFvxImageBin.Enabled = True
        Me.AxFvxImageBin.Location = New System.Drawing.Point(327, 489)
        Me.AxFvxImageBin.Name = "AxFvxImageBin"
        Me.AxFvxImageBin.OcxState = CType(resources.GetObject("AxFvxImageBin.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxImageBin.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxImageBin.TabIndex = 7
        '
        'AxFvxChangeImage1
        '
        Me.AxFvxChangeImage1.Enabled = True
        Me.AxFvxChangeImage1.Location = New System.Drawing.Point(365, 489)
        Me.AxFvxChangeImage1.Name = "AxFvxChangeImage1"
        Me.AxFvxChangeImage1.OcxState = CType(resources.GetObject("AxFvxChangeImage1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxChangeImage1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxChangeImage1.TabIndex = 8
        '
        'AxFvxBlob1
        '
        Me.AxFvxBlob1.Enabled = True
        Me.AxFvxBlob1.Location = New System.Drawing.Point(403, 489)
        Me.AxFvxBlob1.Name = "AxFvxBlob1"
        Me.AxFvxBlob1.OcxState = CType(resources.GetObject("AxFvxBlob1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxBlob1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxBlob1.TabIndex = 9
        '
        'AxFvxVideo1
        '
        Me.AxFvxVideo1.Enabled = True
        Me.AxFvxVideo1.Location = New System.Drawing.Point(441, 489)
        Me.AxFvxVideo1.Name = "AxFvxVideo1"
        Me.AxFvxVideo1.OcxState = CType(resources.GetObject("AxFvxVideo1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxVideo1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxVideo1.TabIndex = 10
        '
        'AxFvxPerformanceCounter1
        '
        Me.AxFvxPerformanceCounter1.Enabled = True
        Me.AxFvxPerformanceCounter1.Location = New System.Drawing.Point(479, 489)
        Me.AxFvxPerformanceCounter1.Name = "AxFvxPerformanceCounter1"
        Me.AxFvxPerformanceCounter1.OcxState = CType(resources.GetObject("AxFvxPerformanceCounter1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxPerformanceCounter1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxPerformanceCounter1.TabIndex = 11
        '
        'AxFvxCalcData1
        '
        Me.AxFvxCalcData1.Enabled = True
        Me.AxFvxCalcData1.Location = New System.Drawing.Point(517, 489)
        Me.AxFvxCalcData1.Name = "AxFvxCalcData1"
        Me.AxFvxCalcData1.OcxState = CType(resources.GetObject("AxFvxCalcData1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxCalcData1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxCalcData1.TabIndex = 12
        '
        'AxFvxROI1
        '
        Me.AxFvxROI1.Enabled = True
        Me.AxFvxROI1.Location = New System.Drawing.Point(555, 489)
        Me.AxFvxROI1.Name = "AxFvxROI1"
        Me.AxFvxROI1.OcxState = CType(resources.GetObject("AxFvxROI1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxFvxROI1.Size = New System.Drawing.Size(32, 32)
        Me.AxFvxROI1.TabIndex = 13
        '
        'txtResult
        '
        Me.txtResult.BackColor = System.Drawing.SystemColors.HighlightText
        Me.txtResult.Location = New System.Drawing.Point(226, 515)
        Me.txtResult.Multiline = True
        Me.txtResult.Name = "txtResult"
        Me.txtResult.ReadOnly = True
        Me.txtResult.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtResult.Size = New System.Drawing.Size(528, 129)
        Me.txtResult.TabIndex = 14
        '
        'btnSaveImage
        '
        Me.btnSaveImage.Location = New System.Drawing.Point(116, 427)
        Me.btnSaveImage.Name = "btnSaveImage"
        Me.btnSaveImage.Size = New System.Drawing.Size(98, 34)
        Me.btnSaveImage.TabIndex = 15
        Me.btnSaveImage.Text = "画像ファイル保存"
        Me.btnSaveImage.UseVisualStyleBackColor = True
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(116, 387)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(98, 34)
        Me.btnExecute.TabIndex = 16
        Me.btnExecute.Text = "実行"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(766, 652)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.btnSaveImage)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.AxFvxROI1)
        Me.Controls.Add(Me.AxFvxCalcData1)
        Me.Controls.Add(Me.AxFvxPerformanceCounter1)
        Me.Controls.Add(Me.AxFvxVideo1)
        Me.Controls.Add(Me.AxFvxBlob1)
        Me.Controls.Add(Me.AxFvxChangeImage1)
        Me.Controls.Add(Me.AxFvxImageBin)
        Me.Controls.Add(Me.AxFvxImageOrg)
        Me.Controls.Add(Me.AxFvxFileAccess1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnLoadImage)
        Me.Controls.Add(Me.btnGrab)
        Me.Controls.Add(Me.AxFvxDisplayEx1)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "FVXサンプル - 重心距離測定"
        CType(Me.AxFvxDisplayEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.gbxArrange.ResumeLayout(False)
        Me.gbxArrange.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxFileAccess1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxImageOrg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxImageBin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxChangeImage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxBlob1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxVideo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxPerformanceCounter1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxCalcData1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AxFvxROI1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AxFvxDisplayEx1 As AxFVXCOMDISPLAYEXLib.AxFvxDisplayEx
    Friend WithEvents btnGrab As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnLoadImage As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBinLevel As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMinSize As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMaxSize As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AxFvxFileAccess1 As AxFVXCOMFILEACCESSLib.AxFvxFileAccess
    Friend WithEvents AxFvxImageOrg As AxFVXCOMIMAGELib.AxFvxImage
    Friend WithEvents AxFvxImageBin As AxFVXCOMIMAGELib.AxFvxImage
    Friend WithEvents AxFvxChangeImage1 As AxFVXCOMCHANGEIMAGELib.AxFvxChangeImage
    Friend WithEvents AxFvxBlob1 As AxFVXCOMBLOBLib.AxFvxBlob
    Friend WithEvents AxFvxVideo1 As AxFVXCOMVIDEOLib.AxFvxVideo
    Friend WithEvents AxFvxPerformanceCounter1 As AxFVXCOMPERFORMANCECOUNTERLib.AxFvxPerformanceCounter
    Friend WithEvents AxFvxCalcData1 As AxFVXCOMCALCDATALib.AxFvxCalcData
    Friend WithEvents AxFvxROI1 As AxFVXCOMROILib.AxFvxROI
    Friend WithEvents gbxArrange As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rbtArrange7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtArrange0 As System.Windows.Forms.RadioButton
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents btnSaveImage As System.Windows.Forms.Button
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnExeRegion As System.Windows.Forms.Button
    Friend WithEvents chkWndTouch As System.Windows.Forms.CheckBox

End Class
