<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnTap = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dudBeatsStd = New System.Windows.Forms.DomainUpDown()
        Me.dudBeatsNum = New System.Windows.Forms.DomainUpDown()
        Me.dudBeatSpeed = New System.Windows.Forms.DomainUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnStartStop = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbB7Ratio = New System.Windows.Forms.Label()
        Me.lbB6Ratio = New System.Windows.Forms.Label()
        Me.lbB5Ratio = New System.Windows.Forms.Label()
        Me.lbB4Ratio = New System.Windows.Forms.Label()
        Me.lbB3Ratio = New System.Windows.Forms.Label()
        Me.lbB2Ratio = New System.Windows.Forms.Label()
        Me.lbB1Ratio = New System.Windows.Forms.Label()
        Me.dudExpandRatio = New System.Windows.Forms.DomainUpDown()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tb7Beat = New System.Windows.Forms.TrackBar()
        Me.tb6Beat = New System.Windows.Forms.TrackBar()
        Me.tb5Beat = New System.Windows.Forms.TrackBar()
        Me.tb4Beat = New System.Windows.Forms.TrackBar()
        Me.tb3Beat = New System.Windows.Forms.TrackBar()
        Me.tb2Beat = New System.Windows.Forms.TrackBar()
        Me.tb1Beat = New System.Windows.Forms.TrackBar()
        Me.rbtnFreeSet = New System.Windows.Forms.RadioButton()
        Me.rbtnNormalBeat = New System.Windows.Forms.RadioButton()
        Me.rbtnExpandLast = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.laNowAfterBeats = New System.Windows.Forms.Label()
        Me.laNowInterBeats = New System.Windows.Forms.Label()
        Me.laNowBeforeBeats = New System.Windows.Forms.Label()
        Me.dudBeatSpeed2 = New System.Windows.Forms.DomainUpDown()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.nudInterDuration = New System.Windows.Forms.NumericUpDown()
        Me.nudInitDuration = New System.Windows.Forms.NumericUpDown()
        Me.rbtnMost = New System.Windows.Forms.RadioButton()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.rbtnMore = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.rbtnALittle = New System.Windows.Forms.RadioButton()
        Me.rbtnEqual = New System.Windows.Forms.RadioButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.rbtnAccelRitrd = New System.Windows.Forms.RadioButton()
        Me.rbtNormalTempo = New System.Windows.Forms.RadioButton()
        Me.pbConductor = New System.Windows.Forms.PictureBox()
        Me.lbNowBeatNum = New System.Windows.Forms.Label()
        Me.cbSoundOn = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.rbtn3SepIndicator = New System.Windows.Forms.RadioButton()
        Me.rbtn4SepIndicator = New System.Windows.Forms.RadioButton()
        Me.rbtnNormalIndicator = New System.Windows.Forms.RadioButton()
        Me.BackgroundWorker = New System.ComponentModel.BackgroundWorker()
        Me.cbSound1On = New System.Windows.Forms.CheckBox()
        Me.lbHalfMark = New System.Windows.Forms.Label()
        Me.lb4thMark1 = New System.Windows.Forms.Label()
        Me.lb4thMark2 = New System.Windows.Forms.Label()
        Me.lb3thMark2 = New System.Windows.Forms.Label()
        Me.lb3thMark1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.tb7Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb6Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb5Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb4Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb3Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb2Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tb1Beat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.nudInterDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudInitDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbConductor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnTap)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.dudBeatsStd)
        Me.GroupBox1.Controls.Add(Me.dudBeatsNum)
        Me.GroupBox1.Controls.Add(Me.dudBeatSpeed)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(279, 199)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Beat"
        '
        'btnTap
        '
        Me.btnTap.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.btnTap.Image = My.Resources.Resources.pe
        Me.btnTap.Location = New System.Drawing.Point(201, 45)
        Me.btnTap.Name = "btnTap"
        Me.btnTap.Size = New System.Drawing.Size(43, 43)
        Me.btnTap.TabIndex = 15
        Me.btnTap.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label27.Location = New System.Drawing.Point(14, 109)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(46, 16)
        Me.Label27.TabIndex = 14
        Me.Label27.Text = "リズム"
        '
        'dudBeatsStd
        '
        Me.dudBeatsStd.BackColor = System.Drawing.Color.Black
        Me.dudBeatsStd.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dudBeatsStd.ForeColor = System.Drawing.Color.OrangeRed
        Me.dudBeatsStd.Items.Add("1")
        Me.dudBeatsStd.Items.Add("2")
        Me.dudBeatsStd.Items.Add("4")
        Me.dudBeatsStd.Items.Add("8")
        Me.dudBeatsStd.Items.Add("16")
        Me.dudBeatsStd.Location = New System.Drawing.Point(90, 159)
        Me.dudBeatsStd.Name = "dudBeatsStd"
        Me.dudBeatsStd.ReadOnly = True
        Me.dudBeatsStd.Size = New System.Drawing.Size(60, 34)
        Me.dudBeatsStd.TabIndex = 13
        Me.dudBeatsStd.Text = "0"
        Me.dudBeatsStd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dudBeatsNum
        '
        Me.dudBeatsNum.BackColor = System.Drawing.Color.Black
        Me.dudBeatsNum.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dudBeatsNum.ForeColor = System.Drawing.Color.OrangeRed
        Me.dudBeatsNum.Items.Add("7")
        Me.dudBeatsNum.Items.Add("6")
        Me.dudBeatsNum.Items.Add("5")
        Me.dudBeatsNum.Items.Add("4")
        Me.dudBeatsNum.Items.Add("3")
        Me.dudBeatsNum.Items.Add("2")
        Me.dudBeatsNum.Items.Add("1")
        Me.dudBeatsNum.Location = New System.Drawing.Point(96, 116)
        Me.dudBeatsNum.Name = "dudBeatsNum"
        Me.dudBeatsNum.ReadOnly = True
        Me.dudBeatsNum.Size = New System.Drawing.Size(52, 34)
        Me.dudBeatsNum.TabIndex = 12
        Me.dudBeatsNum.Text = "0"
        Me.dudBeatsNum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'dudBeatSpeed
        '
        Me.dudBeatSpeed.BackColor = System.Drawing.Color.Black
        Me.dudBeatSpeed.Font = New System.Drawing.Font("MS UI Gothic", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dudBeatSpeed.ForeColor = System.Drawing.Color.OrangeRed
        Me.dudBeatSpeed.Items.Add("208")
        Me.dudBeatSpeed.Items.Add("200")
        Me.dudBeatSpeed.Items.Add("192")
        Me.dudBeatSpeed.Items.Add("186")
        Me.dudBeatSpeed.Items.Add("180")
        Me.dudBeatSpeed.Items.Add("174")
        Me.dudBeatSpeed.Items.Add("168")
        Me.dudBeatSpeed.Items.Add("160")
        Me.dudBeatSpeed.Items.Add("152")
        Me.dudBeatSpeed.Items.Add("144")
        Me.dudBeatSpeed.Items.Add("138")
        Me.dudBeatSpeed.Items.Add("132")
        Me.dudBeatSpeed.Items.Add("126")
        Me.dudBeatSpeed.Items.Add("120")
        Me.dudBeatSpeed.Items.Add("116")
        Me.dudBeatSpeed.Items.Add("112")
        Me.dudBeatSpeed.Items.Add("108")
        Me.dudBeatSpeed.Items.Add("104")
        Me.dudBeatSpeed.Items.Add("100")
        Me.dudBeatSpeed.Items.Add("96")
        Me.dudBeatSpeed.Items.Add("92")
        Me.dudBeatSpeed.Items.Add("88")
        Me.dudBeatSpeed.Items.Add("84")
        Me.dudBeatSpeed.Items.Add("80")
        Me.dudBeatSpeed.Items.Add("76")
        Me.dudBeatSpeed.Items.Add("72")
        Me.dudBeatSpeed.Items.Add("69")
        Me.dudBeatSpeed.Items.Add("66")
        Me.dudBeatSpeed.Items.Add("63")
        Me.dudBeatSpeed.Items.Add("60")
        Me.dudBeatSpeed.Items.Add("58")
        Me.dudBeatSpeed.Items.Add("56")
        Me.dudBeatSpeed.Items.Add("54")
        Me.dudBeatSpeed.Items.Add("52")
        Me.dudBeatSpeed.Items.Add("50")
        Me.dudBeatSpeed.Items.Add("48")
        Me.dudBeatSpeed.Items.Add("46")
        Me.dudBeatSpeed.Items.Add("44")
        Me.dudBeatSpeed.Items.Add("42")
        Me.dudBeatSpeed.Items.Add("40")
        Me.dudBeatSpeed.Location = New System.Drawing.Point(83, 52)
        Me.dudBeatSpeed.Name = "dudBeatSpeed"
        Me.dudBeatSpeed.ReadOnly = True
        Me.dudBeatSpeed.Size = New System.Drawing.Size(71, 34)
        Me.dudBeatSpeed.TabIndex = 11
        Me.dudBeatSpeed.Text = "000"
        Me.dudBeatSpeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("MS UI Gothic", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label5.Location = New System.Drawing.Point(81, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 35)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "______"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "四分＝"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.Location = New System.Drawing.Point(180, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "クリックで入力"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.Location = New System.Drawing.Point(154, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "/分"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "速度"
        '
        'btnStartStop
        '
        Me.btnStartStop.Font = New System.Drawing.Font("MS UI Gothic", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStartStop.Location = New System.Drawing.Point(653, 568)
        Me.btnStartStop.Name = "btnStartStop"
        Me.btnStartStop.Size = New System.Drawing.Size(108, 35)
        Me.btnStartStop.TabIndex = 1
        Me.btnStartStop.Text = "START"
        Me.btnStartStop.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(48, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "延長率＝"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lbB7Ratio)
        Me.GroupBox2.Controls.Add(Me.lbB6Ratio)
        Me.GroupBox2.Controls.Add(Me.lbB5Ratio)
        Me.GroupBox2.Controls.Add(Me.lbB4Ratio)
        Me.GroupBox2.Controls.Add(Me.lbB3Ratio)
        Me.GroupBox2.Controls.Add(Me.lbB2Ratio)
        Me.GroupBox2.Controls.Add(Me.lbB1Ratio)
        Me.GroupBox2.Controls.Add(Me.dudExpandRatio)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tb7Beat)
        Me.GroupBox2.Controls.Add(Me.tb6Beat)
        Me.GroupBox2.Controls.Add(Me.tb5Beat)
        Me.GroupBox2.Controls.Add(Me.tb4Beat)
        Me.GroupBox2.Controls.Add(Me.tb3Beat)
        Me.GroupBox2.Controls.Add(Me.tb2Beat)
        Me.GroupBox2.Controls.Add(Me.tb1Beat)
        Me.GroupBox2.Controls.Add(Me.rbtnFreeSet)
        Me.GroupBox2.Controls.Add(Me.rbtnNormalBeat)
        Me.GroupBox2.Controls.Add(Me.rbtnExpandLast)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(12, 237)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(279, 364)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tempo rubatoかな?"
        '
        'lbB7Ratio
        '
        Me.lbB7Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB7Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB7Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB7Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB7Ratio.Location = New System.Drawing.Point(19, 333)
        Me.lbB7Ratio.Name = "lbB7Ratio"
        Me.lbB7Ratio.Size = New System.Drawing.Size(38, 17)
        Me.lbB7Ratio.TabIndex = 41
        Me.lbB7Ratio.Text = "0"
        Me.lbB7Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbB6Ratio
        '
        Me.lbB6Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB6Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB6Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB6Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB6Ratio.Location = New System.Drawing.Point(19, 306)
        Me.lbB6Ratio.Name = "lbB6Ratio"
        Me.lbB6Ratio.Size = New System.Drawing.Size(38, 15)
        Me.lbB6Ratio.TabIndex = 40
        Me.lbB6Ratio.Text = "0"
        Me.lbB6Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbB5Ratio
        '
        Me.lbB5Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB5Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB5Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB5Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB5Ratio.Location = New System.Drawing.Point(19, 278)
        Me.lbB5Ratio.Name = "lbB5Ratio"
        Me.lbB5Ratio.Size = New System.Drawing.Size(38, 14)
        Me.lbB5Ratio.TabIndex = 39
        Me.lbB5Ratio.Text = "0"
        Me.lbB5Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbB4Ratio
        '
        Me.lbB4Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB4Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB4Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB4Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB4Ratio.Location = New System.Drawing.Point(19, 251)
        Me.lbB4Ratio.Name = "lbB4Ratio"
        Me.lbB4Ratio.Size = New System.Drawing.Size(38, 16)
        Me.lbB4Ratio.TabIndex = 38
        Me.lbB4Ratio.Text = "0"
        Me.lbB4Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbB3Ratio
        '
        Me.lbB3Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB3Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB3Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB3Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB3Ratio.Location = New System.Drawing.Point(19, 223)
        Me.lbB3Ratio.Name = "lbB3Ratio"
        Me.lbB3Ratio.Size = New System.Drawing.Size(38, 15)
        Me.lbB3Ratio.TabIndex = 37
        Me.lbB3Ratio.Text = "0"
        Me.lbB3Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbB2Ratio
        '
        Me.lbB2Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB2Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB2Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB2Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB2Ratio.Location = New System.Drawing.Point(19, 195)
        Me.lbB2Ratio.Name = "lbB2Ratio"
        Me.lbB2Ratio.Size = New System.Drawing.Size(38, 15)
        Me.lbB2Ratio.TabIndex = 36
        Me.lbB2Ratio.Text = "0"
        Me.lbB2Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbB1Ratio
        '
        Me.lbB1Ratio.BackColor = System.Drawing.Color.Black
        Me.lbB1Ratio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbB1Ratio.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbB1Ratio.ForeColor = System.Drawing.Color.Lime
        Me.lbB1Ratio.Location = New System.Drawing.Point(19, 165)
        Me.lbB1Ratio.Name = "lbB1Ratio"
        Me.lbB1Ratio.Size = New System.Drawing.Size(38, 16)
        Me.lbB1Ratio.TabIndex = 35
        Me.lbB1Ratio.Text = "0"
        Me.lbB1Ratio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dudExpandRatio
        '
        Me.dudExpandRatio.BackColor = System.Drawing.Color.Black
        Me.dudExpandRatio.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dudExpandRatio.ForeColor = System.Drawing.Color.OrangeRed
        Me.dudExpandRatio.Items.Add("50")
        Me.dudExpandRatio.Items.Add("20")
        Me.dudExpandRatio.Items.Add("10")
        Me.dudExpandRatio.Items.Add("5")
        Me.dudExpandRatio.Items.Add("0")
        Me.dudExpandRatio.Location = New System.Drawing.Point(125, 85)
        Me.dudExpandRatio.Name = "dudExpandRatio"
        Me.dudExpandRatio.ReadOnly = True
        Me.dudExpandRatio.Size = New System.Drawing.Size(48, 26)
        Me.dudExpandRatio.TabIndex = 34
        Me.dudExpandRatio.Text = "00"
        Me.dudExpandRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label24.Location = New System.Drawing.Point(29, 321)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(26, 13)
        Me.Label24.TabIndex = 31
        Me.Label24.Text = "7th"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label23.Location = New System.Drawing.Point(29, 292)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(26, 13)
        Me.Label23.TabIndex = 30
        Me.Label23.Text = "6th"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.Location = New System.Drawing.Point(29, 265)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(26, 13)
        Me.Label22.TabIndex = 29
        Me.Label22.Text = "5th"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.Location = New System.Drawing.Point(29, 238)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(26, 13)
        Me.Label21.TabIndex = 28
        Me.Label21.Text = "4th"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label20.Location = New System.Drawing.Point(29, 210)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(25, 13)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "3rd"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.Location = New System.Drawing.Point(29, 181)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(27, 13)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "2nd"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label18.Location = New System.Drawing.Point(29, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "1st"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(179, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(25, 16)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "％"
        '
        'tb7Beat
        '
        Me.tb7Beat.Enabled = False
        Me.tb7Beat.Location = New System.Drawing.Point(53, 309)
        Me.tb7Beat.Maximum = 100
        Me.tb7Beat.Name = "tb7Beat"
        Me.tb7Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb7Beat.TabIndex = 21
        Me.tb7Beat.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'tb6Beat
        '
        Me.tb6Beat.Enabled = False
        Me.tb6Beat.Location = New System.Drawing.Point(53, 281)
        Me.tb6Beat.Maximum = 100
        Me.tb6Beat.Name = "tb6Beat"
        Me.tb6Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb6Beat.TabIndex = 20
        Me.tb6Beat.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'tb5Beat
        '
        Me.tb5Beat.Enabled = False
        Me.tb5Beat.Location = New System.Drawing.Point(53, 253)
        Me.tb5Beat.Maximum = 100
        Me.tb5Beat.Name = "tb5Beat"
        Me.tb5Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb5Beat.TabIndex = 19
        Me.tb5Beat.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'tb4Beat
        '
        Me.tb4Beat.Enabled = False
        Me.tb4Beat.Location = New System.Drawing.Point(53, 225)
        Me.tb4Beat.Maximum = 100
        Me.tb4Beat.Name = "tb4Beat"
        Me.tb4Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb4Beat.TabIndex = 18
        Me.tb4Beat.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'tb3Beat
        '
        Me.tb3Beat.Enabled = False
        Me.tb3Beat.Location = New System.Drawing.Point(53, 197)
        Me.tb3Beat.Maximum = 100
        Me.tb3Beat.Name = "tb3Beat"
        Me.tb3Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb3Beat.TabIndex = 17
        Me.tb3Beat.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'tb2Beat
        '
        Me.tb2Beat.Enabled = False
        Me.tb2Beat.Location = New System.Drawing.Point(53, 169)
        Me.tb2Beat.Maximum = 100
        Me.tb2Beat.Name = "tb2Beat"
        Me.tb2Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb2Beat.TabIndex = 16
        Me.tb2Beat.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        '
        'tb1Beat
        '
        Me.tb1Beat.Enabled = False
        Me.tb1Beat.Location = New System.Drawing.Point(53, 148)
        Me.tb1Beat.Maximum = 100
        Me.tb1Beat.Name = "tb1Beat"
        Me.tb1Beat.Size = New System.Drawing.Size(220, 42)
        Me.tb1Beat.TabIndex = 15
        Me.tb1Beat.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'rbtnFreeSet
        '
        Me.rbtnFreeSet.AutoSize = True
        Me.rbtnFreeSet.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnFreeSet.Location = New System.Drawing.Point(19, 125)
        Me.rbtnFreeSet.Name = "rbtnFreeSet"
        Me.rbtnFreeSet.Size = New System.Drawing.Size(125, 20)
        Me.rbtnFreeSet.TabIndex = 14
        Me.rbtnFreeSet.Text = "拍の自由移動"
        Me.rbtnFreeSet.UseVisualStyleBackColor = True
        '
        'rbtnNormalBeat
        '
        Me.rbtnNormalBeat.AutoSize = True
        Me.rbtnNormalBeat.Checked = True
        Me.rbtnNormalBeat.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnNormalBeat.Location = New System.Drawing.Point(19, 29)
        Me.rbtnNormalBeat.Name = "rbtnNormalBeat"
        Me.rbtnNormalBeat.Size = New System.Drawing.Size(167, 20)
        Me.rbtnNormalBeat.TabIndex = 12
        Me.rbtnNormalBeat.TabStop = True
        Me.rbtnNormalBeat.Text = "拍の長さをいじらない"
        Me.rbtnNormalBeat.UseVisualStyleBackColor = True
        '
        'rbtnExpandLast
        '
        Me.rbtnExpandLast.AutoSize = True
        Me.rbtnExpandLast.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnExpandLast.Location = New System.Drawing.Point(19, 62)
        Me.rbtnExpandLast.Name = "rbtnExpandLast"
        Me.rbtnExpandLast.Size = New System.Drawing.Size(154, 20)
        Me.rbtnExpandLast.TabIndex = 11
        Me.rbtnExpandLast.Text = "最後の拍のみ延長"
        Me.rbtnExpandLast.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.rbtnAccelRitrd)
        Me.GroupBox3.Controls.Add(Me.rbtNormalTempo)
        Me.GroupBox3.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(298, 32)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(208, 476)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Accel. ＆ Rit.かな？"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.laNowAfterBeats)
        Me.GroupBox4.Controls.Add(Me.laNowInterBeats)
        Me.GroupBox4.Controls.Add(Me.laNowBeforeBeats)
        Me.GroupBox4.Controls.Add(Me.dudBeatSpeed2)
        Me.GroupBox4.Controls.Add(Me.Label30)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.nudInterDuration)
        Me.GroupBox4.Controls.Add(Me.nudInitDuration)
        Me.GroupBox4.Controls.Add(Me.rbtnMost)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.rbtnMore)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.rbtnALittle)
        Me.GroupBox4.Controls.Add(Me.rbtnEqual)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(18, 71)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(177, 396)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "変化パターン"
        '
        'laNowAfterBeats
        '
        Me.laNowAfterBeats.BackColor = System.Drawing.Color.Black
        Me.laNowAfterBeats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.laNowAfterBeats.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.laNowAfterBeats.ForeColor = System.Drawing.Color.Lime
        Me.laNowAfterBeats.Location = New System.Drawing.Point(109, 368)
        Me.laNowAfterBeats.Name = "laNowAfterBeats"
        Me.laNowAfterBeats.Size = New System.Drawing.Size(44, 23)
        Me.laNowAfterBeats.TabIndex = 22
        Me.laNowAfterBeats.Text = "0"
        Me.laNowAfterBeats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'laNowInterBeats
        '
        Me.laNowInterBeats.BackColor = System.Drawing.Color.Black
        Me.laNowInterBeats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.laNowInterBeats.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.laNowInterBeats.ForeColor = System.Drawing.Color.Lime
        Me.laNowInterBeats.Location = New System.Drawing.Point(109, 150)
        Me.laNowInterBeats.Name = "laNowInterBeats"
        Me.laNowInterBeats.Size = New System.Drawing.Size(44, 23)
        Me.laNowInterBeats.TabIndex = 21
        Me.laNowInterBeats.Text = "0"
        Me.laNowInterBeats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'laNowBeforeBeats
        '
        Me.laNowBeforeBeats.BackColor = System.Drawing.Color.Black
        Me.laNowBeforeBeats.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.laNowBeforeBeats.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.laNowBeforeBeats.ForeColor = System.Drawing.Color.Lime
        Me.laNowBeforeBeats.Location = New System.Drawing.Point(109, 79)
        Me.laNowBeforeBeats.Name = "laNowBeforeBeats"
        Me.laNowBeforeBeats.Size = New System.Drawing.Size(44, 23)
        Me.laNowBeforeBeats.TabIndex = 20
        Me.laNowBeforeBeats.Text = "0"
        Me.laNowBeforeBeats.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dudBeatSpeed2
        '
        Me.dudBeatSpeed2.BackColor = System.Drawing.Color.Black
        Me.dudBeatSpeed2.Enabled = False
        Me.dudBeatSpeed2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.dudBeatSpeed2.ForeColor = System.Drawing.Color.OrangeRed
        Me.dudBeatSpeed2.Items.Add("208")
        Me.dudBeatSpeed2.Items.Add("200")
        Me.dudBeatSpeed2.Items.Add("192")
        Me.dudBeatSpeed2.Items.Add("186")
        Me.dudBeatSpeed2.Items.Add("180")
        Me.dudBeatSpeed2.Items.Add("174")
        Me.dudBeatSpeed2.Items.Add("168")
        Me.dudBeatSpeed2.Items.Add("160")
        Me.dudBeatSpeed2.Items.Add("152")
        Me.dudBeatSpeed2.Items.Add("144")
        Me.dudBeatSpeed2.Items.Add("138")
        Me.dudBeatSpeed2.Items.Add("132")
        Me.dudBeatSpeed2.Items.Add("126")
        Me.dudBeatSpeed2.Items.Add("120")
        Me.dudBeatSpeed2.Items.Add("116")
        Me.dudBeatSpeed2.Items.Add("112")
        Me.dudBeatSpeed2.Items.Add("108")
        Me.dudBeatSpeed2.Items.Add("104")
        Me.dudBeatSpeed2.Items.Add("100")
        Me.dudBeatSpeed2.Items.Add("96")
        Me.dudBeatSpeed2.Items.Add("92")
        Me.dudBeatSpeed2.Items.Add("88")
        Me.dudBeatSpeed2.Items.Add("84")
        Me.dudBeatSpeed2.Items.Add("80")
        Me.dudBeatSpeed2.Items.Add("76")
        Me.dudBeatSpeed2.Items.Add("72")
        Me.dudBeatSpeed2.Items.Add("69")
        Me.dudBeatSpeed2.Items.Add("66")
        Me.dudBeatSpeed2.Items.Add("63")
        Me.dudBeatSpeed2.Items.Add("60")
        Me.dudBeatSpeed2.Items.Add("58")
        Me.dudBeatSpeed2.Items.Add("56")
        Me.dudBeatSpeed2.Items.Add("54")
        Me.dudBeatSpeed2.Items.Add("52")
        Me.dudBeatSpeed2.Items.Add("50")
        Me.dudBeatSpeed2.Items.Add("48")
        Me.dudBeatSpeed2.Items.Add("46")
        Me.dudBeatSpeed2.Items.Add("44")
        Me.dudBeatSpeed2.Items.Add("42")
        Me.dudBeatSpeed2.Items.Add("40")
        Me.dudBeatSpeed2.Location = New System.Drawing.Point(44, 309)
        Me.dudBeatSpeed2.Name = "dudBeatSpeed2"
        Me.dudBeatSpeed2.ReadOnly = True
        Me.dudBeatSpeed2.Size = New System.Drawing.Size(54, 23)
        Me.dudBeatSpeed2.TabIndex = 19
        Me.dudBeatSpeed2.Text = "000"
        Me.dudBeatSpeed2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label30.Location = New System.Drawing.Point(78, 130)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(68, 13)
        Me.Label30.TabIndex = 18
        Me.Label30.Text = "（100以下）"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.Location = New System.Drawing.Point(78, 58)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(68, 13)
        Me.Label28.TabIndex = 16
        Me.Label28.Text = "（100以下）"
        '
        'nudInterDuration
        '
        Me.nudInterDuration.Enabled = False
        Me.nudInterDuration.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudInterDuration.Location = New System.Drawing.Point(44, 148)
        Me.nudInterDuration.Name = "nudInterDuration"
        Me.nudInterDuration.Size = New System.Drawing.Size(54, 26)
        Me.nudInterDuration.TabIndex = 13
        Me.nudInterDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'nudInitDuration
        '
        Me.nudInitDuration.Enabled = False
        Me.nudInitDuration.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.nudInitDuration.Location = New System.Drawing.Point(44, 77)
        Me.nudInitDuration.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudInitDuration.Name = "nudInitDuration"
        Me.nudInitDuration.Size = New System.Drawing.Size(54, 26)
        Me.nudInitDuration.TabIndex = 12
        Me.nudInitDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.nudInitDuration.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbtnMost
        '
        Me.rbtnMost.AutoSize = True
        Me.rbtnMost.Enabled = False
        Me.rbtnMost.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnMost.Location = New System.Drawing.Point(43, 250)
        Me.rbtnMost.Name = "rbtnMost"
        Me.rbtnMost.Size = New System.Drawing.Size(126, 17)
        Me.rbtnMost.TabIndex = 3
        Me.rbtnMost.Text = "すごく後よりにかける"
        Me.rbtnMost.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label16.Location = New System.Drawing.Point(30, 178)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "変化のかけかた"
        '
        'rbtnMore
        '
        Me.rbtnMore.AutoSize = True
        Me.rbtnMore.Enabled = False
        Me.rbtnMore.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnMore.Location = New System.Drawing.Point(43, 231)
        Me.rbtnMore.Name = "rbtnMore"
        Me.rbtnMore.Size = New System.Drawing.Size(128, 17)
        Me.rbtnMore.TabIndex = 2
        Me.rbtnMore.Text = "かなり後よりにかける"
        Me.rbtnMore.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label13.Location = New System.Drawing.Point(64, 337)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 26)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "小節数" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(100で自動STOP)"
        '
        'rbtnALittle
        '
        Me.rbtnALittle.AutoSize = True
        Me.rbtnALittle.Checked = True
        Me.rbtnALittle.Enabled = False
        Me.rbtnALittle.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnALittle.Location = New System.Drawing.Point(43, 212)
        Me.rbtnALittle.Name = "rbtnALittle"
        Me.rbtnALittle.Size = New System.Drawing.Size(120, 17)
        Me.rbtnALittle.TabIndex = 1
        Me.rbtnALittle.TabStop = True
        Me.rbtnALittle.Text = "少し後よりにかける"
        Me.rbtnALittle.UseVisualStyleBackColor = True
        '
        'rbtnEqual
        '
        Me.rbtnEqual.AutoSize = True
        Me.rbtnEqual.Enabled = False
        Me.rbtnEqual.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnEqual.Location = New System.Drawing.Point(43, 193)
        Me.rbtnEqual.Name = "rbtnEqual"
        Me.rbtnEqual.Size = New System.Drawing.Size(93, 17)
        Me.rbtnEqual.TabIndex = 0
        Me.rbtnEqual.Text = "均等にかける"
        Me.rbtnEqual.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label12.Location = New System.Drawing.Point(14, 273)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 15)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "変化後"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label11.Location = New System.Drawing.Point(26, 291)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "速度"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(26, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "小節数"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(55, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "変化前"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label10.Location = New System.Drawing.Point(20, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(143, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "速度はBeat欄の値を使用"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label14.Location = New System.Drawing.Point(16, 111)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(55, 15)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "変化中"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label15.Location = New System.Drawing.Point(26, 130)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(46, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "小節数"
        '
        'rbtnAccelRitrd
        '
        Me.rbtnAccelRitrd.AutoSize = True
        Me.rbtnAccelRitrd.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnAccelRitrd.Location = New System.Drawing.Point(25, 49)
        Me.rbtnAccelRitrd.Name = "rbtnAccelRitrd"
        Me.rbtnAccelRitrd.Size = New System.Drawing.Size(89, 19)
        Me.rbtnAccelRitrd.TabIndex = 9
        Me.rbtnAccelRitrd.Text = "速度変化"
        Me.rbtnAccelRitrd.UseVisualStyleBackColor = True
        '
        'rbtNormalTempo
        '
        Me.rbtNormalTempo.AutoSize = True
        Me.rbtNormalTempo.Checked = True
        Me.rbtNormalTempo.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtNormalTempo.Location = New System.Drawing.Point(25, 24)
        Me.rbtNormalTempo.Name = "rbtNormalTempo"
        Me.rbtNormalTempo.Size = New System.Drawing.Size(89, 19)
        Me.rbtNormalTempo.TabIndex = 8
        Me.rbtNormalTempo.TabStop = True
        Me.rbtNormalTempo.Text = "一定速度"
        Me.rbtNormalTempo.UseVisualStyleBackColor = True
        '
        'pbConductor
        '
        Me.pbConductor.BackColor = System.Drawing.Color.Black
        Me.pbConductor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbConductor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbConductor.InitialImage = Nothing
        Me.pbConductor.Location = New System.Drawing.Point(528, 54)
        Me.pbConductor.Name = "pbConductor"
        Me.pbConductor.Size = New System.Drawing.Size(250, 475)
        Me.pbConductor.TabIndex = 4
        Me.pbConductor.TabStop = False
        '
        'lbNowBeatNum
        '
        Me.lbNowBeatNum.BackColor = System.Drawing.Color.Black
        Me.lbNowBeatNum.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbNowBeatNum.Font = New System.Drawing.Font("MS UI Gothic", 48.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbNowBeatNum.ForeColor = System.Drawing.Color.Lime
        Me.lbNowBeatNum.Location = New System.Drawing.Point(528, 536)
        Me.lbNowBeatNum.Name = "lbNowBeatNum"
        Me.lbNowBeatNum.Size = New System.Drawing.Size(94, 66)
        Me.lbNowBeatNum.TabIndex = 5
        Me.lbNowBeatNum.Text = "-2"
        Me.lbNowBeatNum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cbSoundOn
        '
        Me.cbSoundOn.AutoSize = True
        Me.cbSoundOn.Location = New System.Drawing.Point(653, 533)
        Me.cbSoundOn.Name = "cbSoundOn"
        Me.cbSoundOn.Size = New System.Drawing.Size(109, 16)
        Me.cbSoundOn.TabIndex = 10
        Me.cbSoundOn.Text = "拍頭で音を鳴らす"
        Me.cbSoundOn.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(794, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemQuit})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripMenuItem1.Text = "ファイル"
        '
        'ToolStripMenuItemQuit
        '
        Me.ToolStripMenuItemQuit.Name = "ToolStripMenuItemQuit"
        Me.ToolStripMenuItemQuit.Size = New System.Drawing.Size(94, 22)
        Me.ToolStripMenuItemQuit.Text = "終了"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAbout})
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.AboutToolStripMenuItem.Text = "ヘルプ"
        '
        'ToolStripMenuItemAbout
        '
        Me.ToolStripMenuItemAbout.Name = "ToolStripMenuItemAbout"
        Me.ToolStripMenuItemAbout.Size = New System.Drawing.Size(150, 22)
        Me.ToolStripMenuItemAbout.Text = "このソフトについて"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbtn3SepIndicator)
        Me.GroupBox5.Controls.Add(Me.rbtn4SepIndicator)
        Me.GroupBox5.Controls.Add(Me.rbtnNormalIndicator)
        Me.GroupBox5.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(298, 514)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 87)
        Me.GroupBox5.TabIndex = 12
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "インジケーターの動き"
        '
        'rbtn3SepIndicator
        '
        Me.rbtn3SepIndicator.AutoSize = True
        Me.rbtn3SepIndicator.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtn3SepIndicator.Location = New System.Drawing.Point(18, 63)
        Me.rbtn3SepIndicator.Name = "rbtn3SepIndicator"
        Me.rbtn3SepIndicator.Size = New System.Drawing.Size(102, 19)
        Me.rbtn3SepIndicator.TabIndex = 2
        Me.rbtn3SepIndicator.Text = "拍の三分割"
        Me.rbtn3SepIndicator.UseVisualStyleBackColor = True
        '
        'rbtn4SepIndicator
        '
        Me.rbtn4SepIndicator.AutoSize = True
        Me.rbtn4SepIndicator.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtn4SepIndicator.Location = New System.Drawing.Point(18, 41)
        Me.rbtn4SepIndicator.Name = "rbtn4SepIndicator"
        Me.rbtn4SepIndicator.Size = New System.Drawing.Size(102, 19)
        Me.rbtn4SepIndicator.TabIndex = 1
        Me.rbtn4SepIndicator.Text = "拍の四分割"
        Me.rbtn4SepIndicator.UseVisualStyleBackColor = True
        '
        'rbtnNormalIndicator
        '
        Me.rbtnNormalIndicator.AutoSize = True
        Me.rbtnNormalIndicator.Checked = True
        Me.rbtnNormalIndicator.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.rbtnNormalIndicator.Location = New System.Drawing.Point(18, 19)
        Me.rbtnNormalIndicator.Name = "rbtnNormalIndicator"
        Me.rbtnNormalIndicator.Size = New System.Drawing.Size(121, 19)
        Me.rbtnNormalIndicator.TabIndex = 0
        Me.rbtnNormalIndicator.TabStop = True
        Me.rbtnNormalIndicator.Text = "単純上下往復"
        Me.rbtnNormalIndicator.UseVisualStyleBackColor = True
        '
        'cbSound1On
        '
        Me.cbSound1On.AutoSize = True
        Me.cbSound1On.Location = New System.Drawing.Point(653, 551)
        Me.cbSound1On.Name = "cbSound1On"
        Me.cbSound1On.Size = New System.Drawing.Size(113, 16)
        Me.cbSound1On.TabIndex = 14
        Me.cbSound1On.Text = "一拍目を別の音で"
        Me.cbSound1On.UseVisualStyleBackColor = True
        '
        'lbHalfMark
        '
        Me.lbHalfMark.AutoSize = True
        Me.lbHalfMark.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lbHalfMark.ForeColor = System.Drawing.Color.OrangeRed
        Me.lbHalfMark.Location = New System.Drawing.Point(642, 38)
        Me.lbHalfMark.Name = "lbHalfMark"
        Me.lbHalfMark.Size = New System.Drawing.Size(25, 16)
        Me.lbHalfMark.TabIndex = 13
        Me.lbHalfMark.Text = "◆"
        '
        'lb4thMark1
        '
        Me.lb4thMark1.AutoSize = True
        Me.lb4thMark1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lb4thMark1.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb4thMark1.Location = New System.Drawing.Point(508, 176)
        Me.lb4thMark1.Name = "lb4thMark1"
        Me.lb4thMark1.Size = New System.Drawing.Size(25, 16)
        Me.lb4thMark1.TabIndex = 9
        Me.lb4thMark1.Text = "◆"
        '
        'lb4thMark2
        '
        Me.lb4thMark2.AutoSize = True
        Me.lb4thMark2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lb4thMark2.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb4thMark2.Location = New System.Drawing.Point(774, 176)
        Me.lb4thMark2.Name = "lb4thMark2"
        Me.lb4thMark2.Size = New System.Drawing.Size(25, 16)
        Me.lb4thMark2.TabIndex = 7
        Me.lb4thMark2.Text = "◆"
        '
        'lb3thMark2
        '
        Me.lb3thMark2.AutoSize = True
        Me.lb3thMark2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lb3thMark2.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb3thMark2.Location = New System.Drawing.Point(774, 113)
        Me.lb3thMark2.Name = "lb3thMark2"
        Me.lb3thMark2.Size = New System.Drawing.Size(25, 16)
        Me.lb3thMark2.TabIndex = 6
        Me.lb3thMark2.Text = "◆"
        '
        'lb3thMark1
        '
        Me.lb3thMark1.AutoSize = True
        Me.lb3thMark1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lb3thMark1.ForeColor = System.Drawing.Color.OrangeRed
        Me.lb3thMark1.Location = New System.Drawing.Point(508, 113)
        Me.lb3thMark1.Name = "lb3thMark1"
        Me.lb3thMark1.Size = New System.Drawing.Size(25, 16)
        Me.lb3thMark1.TabIndex = 8
        Me.lb3thMark1.Text = "◆"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(794, 615)
        Me.Controls.Add(Me.cbSound1On)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.cbSoundOn)
        Me.Controls.Add(Me.lbNowBeatNum)
        Me.Controls.Add(Me.pbConductor)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnStartStop)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lb3thMark2)
        Me.Controls.Add(Me.lb4thMark2)
        Me.Controls.Add(Me.lb3thMark1)
        Me.Controls.Add(Me.lb4thMark1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.lbHalfMark)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormMain"
        Me.Text = "あわせるくん"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.tb7Beat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb6Beat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb5Beat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb4Beat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb3Beat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb2Beat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tb1Beat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.nudInterDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudInitDuration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbConductor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnStartStop As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnExpandLast As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNormalBeat As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnFreeSet As System.Windows.Forms.RadioButton
    Friend WithEvents tb1Beat As System.Windows.Forms.TrackBar
    Friend WithEvents tb5Beat As System.Windows.Forms.TrackBar
    Friend WithEvents tb4Beat As System.Windows.Forms.TrackBar
    Friend WithEvents tb3Beat As System.Windows.Forms.TrackBar
    Friend WithEvents tb2Beat As System.Windows.Forms.TrackBar
    Friend WithEvents tb6Beat As System.Windows.Forms.TrackBar
    Friend WithEvents tb7Beat As System.Windows.Forms.TrackBar
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents rbtnAccelRitrd As System.Windows.Forms.RadioButton
    Friend WithEvents rbtNormalTempo As System.Windows.Forms.RadioButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtnEqual As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMost As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnMore As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnALittle As System.Windows.Forms.RadioButton
    Friend WithEvents lbNowBeatNum As System.Windows.Forms.Label
    Friend WithEvents cbSoundOn As System.Windows.Forms.CheckBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nudInterDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudInitDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtn3SepIndicator As System.Windows.Forms.RadioButton
    Friend WithEvents rbtn4SepIndicator As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnNormalIndicator As System.Windows.Forms.RadioButton
    Friend WithEvents BackgroundWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents dudBeatSpeed As System.Windows.Forms.DomainUpDown
    Friend WithEvents dudBeatsNum As System.Windows.Forms.DomainUpDown
    Friend WithEvents dudBeatsStd As System.Windows.Forms.DomainUpDown
    Friend WithEvents dudExpandRatio As System.Windows.Forms.DomainUpDown
    Friend WithEvents lbB1Ratio As System.Windows.Forms.Label
    Friend WithEvents lbB2Ratio As System.Windows.Forms.Label
    Friend WithEvents lbB4Ratio As System.Windows.Forms.Label
    Friend WithEvents lbB3Ratio As System.Windows.Forms.Label
    Friend WithEvents lbB7Ratio As System.Windows.Forms.Label
    Friend WithEvents lbB6Ratio As System.Windows.Forms.Label
    Friend WithEvents lbB5Ratio As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItemQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dudBeatSpeed2 As System.Windows.Forms.DomainUpDown
    Friend WithEvents laNowBeforeBeats As System.Windows.Forms.Label
    Friend WithEvents laNowAfterBeats As System.Windows.Forms.Label
    Friend WithEvents laNowInterBeats As System.Windows.Forms.Label
    Friend WithEvents cbSound1On As System.Windows.Forms.CheckBox
    Friend WithEvents btnTap As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Private WithEvents pbConductor As System.Windows.Forms.PictureBox
    Friend WithEvents lbHalfMark As System.Windows.Forms.Label
    Friend WithEvents lb4thMark1 As System.Windows.Forms.Label
    Friend WithEvents lb4thMark2 As System.Windows.Forms.Label
    Friend WithEvents lb3thMark2 As System.Windows.Forms.Label
    Friend WithEvents lb3thMark1 As System.Windows.Forms.Label

End Class
