Partial Class DevForm
	Inherits System.Windows.Forms.Form
	
	'フォームは Dispose をオーバーライドしてコンポーネントリストをクリーンアップします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	
    Friend WithEvents Timer1 As System.Timers.Timer
    Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents IntClockDisp As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents D0State As System.Windows.Forms.Label
    Friend WithEvents IOSEL1 As System.Windows.Forms.ComboBox
    Public WithEvents IOSEL2 As System.Windows.Forms.ComboBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents D1State As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents ClockOut As System.Windows.Forms.Button
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents ExtClock As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents ExtClockDisp As System.Windows.Forms.Label
    Public WithEvents DAC_DATA As System.Windows.Forms.TextBox
    Public WithEvents SelExtClock As System.Windows.Forms.RadioButton
    Public WithEvents DacConvert As System.Windows.Forms.Button
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents SelIntClk As System.Windows.Forms.RadioButton
    Public WithEvents OFFSET As System.Windows.Forms.TextBox
    Public WithEvents DATA_LENG As System.Windows.Forms.TextBox
    Public WithEvents AMPL As System.Windows.Forms.TextBox
    Public WithEvents WAVE_SHAPE As System.Windows.Forms.ComboBox
    Public WithEvents IntClock As System.Windows.Forms.TextBox
    Public WithEvents DacStop As System.Windows.Forms.Button
    Public WithEvents DacStart As System.Windows.Forms.Button

#Region "Windows フォーム デザイナで生成されたコード "
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.IOSEL2 = New System.Windows.Forms.ComboBox
        Me.D1State = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.IOSEL1 = New System.Windows.Forms.ComboBox
        Me.D0State = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ClockOut = New System.Windows.Forms.Button
        Me.ExtClock = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.ExtClockDisp = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DAC_DATA = New System.Windows.Forms.TextBox
        Me.DacConvert = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.OFFSET = New System.Windows.Forms.TextBox
        Me.DATA_LENG = New System.Windows.Forms.TextBox
        Me.AMPL = New System.Windows.Forms.TextBox
        Me.WAVE_SHAPE = New System.Windows.Forms.ComboBox
        Me.DacStop = New System.Windows.Forms.Button
        Me.DacStart = New System.Windows.Forms.Button
        Me.IntClock = New System.Windows.Forms.TextBox
        Me.SelIntClk = New System.Windows.Forms.RadioButton
        Me.SelExtClock = New System.Windows.Forms.RadioButton
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.IntClockDisp = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Timer1 = New System.Timers.Timer
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.IOSEL2, Me.D1State, Me.Label2, Me.IOSEL1, Me.D0State, Me.Label1})
        Me.GroupBox1.Location = New System.Drawing.Point(16, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DIO"
        '
        'IOSEL2
        '
        Me.IOSEL2.BackColor = System.Drawing.SystemColors.Window
        Me.IOSEL2.Cursor = System.Windows.Forms.Cursors.Default
        Me.IOSEL2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IOSEL2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IOSEL2.Items.AddRange(New Object() {"INPUT", "LOW", "HIGH", "CLOCK"})
        Me.IOSEL2.Location = New System.Drawing.Point(304, 24)
        Me.IOSEL2.Name = "IOSEL2"
        Me.IOSEL2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IOSEL2.Size = New System.Drawing.Size(65, 20)
        Me.IOSEL2.TabIndex = 31
        '
        'D1State
        '
        Me.D1State.BackColor = System.Drawing.SystemColors.Control
        Me.D1State.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D1State.Cursor = System.Windows.Forms.Cursors.Default
        Me.D1State.ForeColor = System.Drawing.SystemColors.ControlText
        Me.D1State.Location = New System.Drawing.Point(240, 24)
        Me.D1State.Name = "D1State"
        Me.D1State.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.D1State.Size = New System.Drawing.Size(49, 17)
        Me.D1State.TabIndex = 32
        Me.D1State.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(200, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "D1"
        '
        'IOSEL1
        '
        Me.IOSEL1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.IOSEL1.Items.AddRange(New Object() {"INPUT", "LOW", "HIGH"})
        Me.IOSEL1.Location = New System.Drawing.Point(112, 24)
        Me.IOSEL1.Name = "IOSEL1"
        Me.IOSEL1.Size = New System.Drawing.Size(64, 20)
        Me.IOSEL1.TabIndex = 2
        '
        'D0State
        '
        Me.D0State.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.D0State.Location = New System.Drawing.Point(56, 24)
        Me.D0State.Name = "D0State"
        Me.D0State.Size = New System.Drawing.Size(48, 16)
        Me.D0State.TabIndex = 1
        Me.D0State.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "D0"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.ClockOut, Me.ExtClock, Me.Label6, Me.Label5, Me.Label4, Me.Label3, Me.ExtClockDisp})
        Me.GroupBox2.Location = New System.Drawing.Point(16, 72)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 72)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Clock Output"
        '
        'ClockOut
        '
        Me.ClockOut.BackColor = System.Drawing.SystemColors.Control
        Me.ClockOut.Cursor = System.Windows.Forms.Cursors.Default
        Me.ClockOut.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ClockOut.Location = New System.Drawing.Point(20, 32)
        Me.ClockOut.Name = "ClockOut"
        Me.ClockOut.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ClockOut.Size = New System.Drawing.Size(89, 25)
        Me.ClockOut.TabIndex = 15
        Me.ClockOut.Text = "Clock Out"
        '
        'ExtClock
        '
        Me.ExtClock.AcceptsReturn = True
        Me.ExtClock.AutoSize = False
        Me.ExtClock.BackColor = System.Drawing.SystemColors.Window
        Me.ExtClock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ExtClock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ExtClock.Location = New System.Drawing.Point(212, 16)
        Me.ExtClock.MaxLength = 0
        Me.ExtClock.Name = "ExtClock"
        Me.ExtClock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExtClock.Size = New System.Drawing.Size(129, 18)
        Me.ExtClock.TabIndex = 13
        Me.ExtClock.Text = "1000"
        Me.ExtClock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(148, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(41, 17)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Actual"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(140, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(49, 17)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Request"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(356, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(24, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "nS"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(356, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(25, 17)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "nS"
        '
        'ExtClockDisp
        '
        Me.ExtClockDisp.BackColor = System.Drawing.SystemColors.Control
        Me.ExtClockDisp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExtClockDisp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ExtClockDisp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ExtClockDisp.Location = New System.Drawing.Point(212, 40)
        Me.ExtClockDisp.Name = "ExtClockDisp"
        Me.ExtClockDisp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ExtClockDisp.Size = New System.Drawing.Size(129, 17)
        Me.ExtClockDisp.TabIndex = 14
        Me.ExtClockDisp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.AddRange(New System.Windows.Forms.Control() {Me.DAC_DATA, Me.DacConvert, Me.Label13, Me.Label11})
        Me.GroupBox3.Location = New System.Drawing.Point(16, 152)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(400, 56)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "DAC Set"
        '
        'DAC_DATA
        '
        Me.DAC_DATA.AcceptsReturn = True
        Me.DAC_DATA.AutoSize = False
        Me.DAC_DATA.BackColor = System.Drawing.SystemColors.Window
        Me.DAC_DATA.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DAC_DATA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DAC_DATA.Location = New System.Drawing.Point(144, 24)
        Me.DAC_DATA.MaxLength = 0
        Me.DAC_DATA.Name = "DAC_DATA"
        Me.DAC_DATA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DAC_DATA.Size = New System.Drawing.Size(73, 18)
        Me.DAC_DATA.TabIndex = 41
        Me.DAC_DATA.Text = "0"
        Me.DAC_DATA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DacConvert
        '
        Me.DacConvert.BackColor = System.Drawing.SystemColors.Control
        Me.DacConvert.Cursor = System.Windows.Forms.Cursors.Default
        Me.DacConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DacConvert.Location = New System.Drawing.Point(32, 24)
        Me.DacConvert.Name = "DacConvert"
        Me.DacConvert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DacConvert.Size = New System.Drawing.Size(89, 25)
        Me.DacConvert.TabIndex = 39
        Me.DacConvert.Text = "Convert"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(272, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(89, 17)
        Me.Label13.TabIndex = 42
        Me.Label13.Text = "-2.5～2.5[V]"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(228, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(25, 17)
        Me.Label11.TabIndex = 40
        Me.Label11.Text = "[V]"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.OFFSET, Me.DATA_LENG, Me.AMPL, Me.WAVE_SHAPE, Me.DacStop, Me.DacStart, Me.IntClock, Me.SelIntClk, Me.SelExtClock, Me.Label12, Me.Label14, Me.Label10, Me.Label9, Me.Label8, Me.Label7, Me.IntClockDisp, Me.Label22, Me.Label21, Me.Label20, Me.Label19, Me.Label18})
        Me.GroupBox4.Location = New System.Drawing.Point(16, 216)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(400, 256)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Wave Generator"
        '
        'OFFSET
        '
        Me.OFFSET.AcceptsReturn = True
        Me.OFFSET.AutoSize = False
        Me.OFFSET.BackColor = System.Drawing.SystemColors.Window
        Me.OFFSET.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.OFFSET.ForeColor = System.Drawing.SystemColors.WindowText
        Me.OFFSET.Location = New System.Drawing.Point(100, 88)
        Me.OFFSET.MaxLength = 0
        Me.OFFSET.Name = "OFFSET"
        Me.OFFSET.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFFSET.Size = New System.Drawing.Size(73, 18)
        Me.OFFSET.TabIndex = 62
        Me.OFFSET.Text = "0"
        Me.OFFSET.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DATA_LENG
        '
        Me.DATA_LENG.AcceptsReturn = True
        Me.DATA_LENG.AutoSize = False
        Me.DATA_LENG.BackColor = System.Drawing.SystemColors.Window
        Me.DATA_LENG.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.DATA_LENG.ForeColor = System.Drawing.SystemColors.WindowText
        Me.DATA_LENG.Location = New System.Drawing.Point(100, 120)
        Me.DATA_LENG.MaxLength = 0
        Me.DATA_LENG.Name = "DATA_LENG"
        Me.DATA_LENG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DATA_LENG.Size = New System.Drawing.Size(73, 18)
        Me.DATA_LENG.TabIndex = 59
        Me.DATA_LENG.Text = "1000"
        Me.DATA_LENG.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AMPL
        '
        Me.AMPL.AcceptsReturn = True
        Me.AMPL.AutoSize = False
        Me.AMPL.BackColor = System.Drawing.SystemColors.Window
        Me.AMPL.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.AMPL.ForeColor = System.Drawing.SystemColors.WindowText
        Me.AMPL.Location = New System.Drawing.Point(100, 56)
        Me.AMPL.MaxLength = 0
        Me.AMPL.Name = "AMPL"
        Me.AMPL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AMPL.Size = New System.Drawing.Size(73, 18)
        Me.AMPL.TabIndex = 56
        Me.AMPL.Text = "5"
        Me.AMPL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'WAVE_SHAPE
        '
        Me.WAVE_SHAPE.BackColor = System.Drawing.SystemColors.Window
        Me.WAVE_SHAPE.Cursor = System.Windows.Forms.Cursors.Default
        Me.WAVE_SHAPE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.WAVE_SHAPE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.WAVE_SHAPE.Items.AddRange(New Object() {"Sin", "Triangle", "Square"})
        Me.WAVE_SHAPE.Location = New System.Drawing.Point(100, 24)
        Me.WAVE_SHAPE.Name = "WAVE_SHAPE"
        Me.WAVE_SHAPE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.WAVE_SHAPE.Size = New System.Drawing.Size(113, 20)
        Me.WAVE_SHAPE.TabIndex = 54
        '
        'DacStop
        '
        Me.DacStop.BackColor = System.Drawing.SystemColors.Control
        Me.DacStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.DacStop.Enabled = False
        Me.DacStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DacStop.Location = New System.Drawing.Point(132, 216)
        Me.DacStop.Name = "DacStop"
        Me.DacStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DacStop.Size = New System.Drawing.Size(89, 25)
        Me.DacStop.TabIndex = 52
        Me.DacStop.Text = "Stop"
        '
        'DacStart
        '
        Me.DacStart.BackColor = System.Drawing.SystemColors.Control
        Me.DacStart.Cursor = System.Windows.Forms.Cursors.Default
        Me.DacStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DacStart.Location = New System.Drawing.Point(12, 216)
        Me.DacStart.Name = "DacStart"
        Me.DacStart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DacStart.Size = New System.Drawing.Size(89, 25)
        Me.DacStart.TabIndex = 51
        Me.DacStart.Text = "Start"
        '
        'IntClock
        '
        Me.IntClock.AcceptsReturn = True
        Me.IntClock.AutoSize = False
        Me.IntClock.BackColor = System.Drawing.SystemColors.Window
        Me.IntClock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.IntClock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.IntClock.Location = New System.Drawing.Point(256, 152)
        Me.IntClock.MaxLength = 0
        Me.IntClock.Name = "IntClock"
        Me.IntClock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IntClock.Size = New System.Drawing.Size(104, 18)
        Me.IntClock.TabIndex = 45
        Me.IntClock.Text = "100000"
        Me.IntClock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SelIntClk
        '
        Me.SelIntClk.BackColor = System.Drawing.SystemColors.Control
        Me.SelIntClk.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelIntClk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelIntClk.Location = New System.Drawing.Point(128, 152)
        Me.SelIntClk.Name = "SelIntClk"
        Me.SelIntClk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelIntClk.Size = New System.Drawing.Size(65, 17)
        Me.SelIntClk.TabIndex = 44
        Me.SelIntClk.TabStop = True
        Me.SelIntClk.Text = "Internal"
        '
        'SelExtClock
        '
        Me.SelExtClock.BackColor = System.Drawing.SystemColors.Control
        Me.SelExtClock.Cursor = System.Windows.Forms.Cursors.Default
        Me.SelExtClock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SelExtClock.Location = New System.Drawing.Point(56, 152)
        Me.SelExtClock.Name = "SelExtClock"
        Me.SelExtClock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SelExtClock.Size = New System.Drawing.Size(65, 17)
        Me.SelExtClock.TabIndex = 42
        Me.SelExtClock.TabStop = True
        Me.SelExtClock.Text = "External"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(12, 88)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(57, 17)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Offset"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(188, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(49, 17)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "1～4096"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(12, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(73, 17)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "DataLength"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(180, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(25, 17)
        Me.Label9.TabIndex = 57
        Me.Label9.Text = "[V]"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(12, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(88, 17)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Amplitude(p-p)"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(12, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(41, 17)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Shape"
        '
        'IntClockDisp
        '
        Me.IntClockDisp.BackColor = System.Drawing.SystemColors.Control
        Me.IntClockDisp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IntClockDisp.Cursor = System.Windows.Forms.Cursors.Default
        Me.IntClockDisp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.IntClockDisp.Location = New System.Drawing.Point(256, 176)
        Me.IntClockDisp.Name = "IntClockDisp"
        Me.IntClockDisp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IntClockDisp.Size = New System.Drawing.Size(104, 17)
        Me.IntClockDisp.TabIndex = 50
        Me.IntClockDisp.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(372, 176)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(20, 17)
        Me.Label22.TabIndex = 49
        Me.Label22.Text = "nS"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(200, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(41, 17)
        Me.Label21.TabIndex = 48
        Me.Label21.Text = "Actual"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(200, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(49, 17)
        Me.Label20.TabIndex = 47
        Me.Label20.Text = "Request"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(372, 152)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(20, 17)
        Me.Label19.TabIndex = 46
        Me.Label19.Text = "nS"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(12, 152)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(33, 17)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Clock"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.SynchronizingObject = Me
        '
        'DevForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(432, 486)
        Me.ControlBox = False
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.GroupBox4, Me.GroupBox3, Me.GroupBox2, Me.GroupBox1})
        Me.Name = "DevForm"
        Me.Text = "DevForm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.Timer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
