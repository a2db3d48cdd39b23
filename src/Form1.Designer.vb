<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Form1
#Region "Windows フォーム デザイナで生成されたコード "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'この呼び出しは Windows フォーム デザイナで必要です。
		InitializeComponent()
	End Sub
	'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Windows フォーム デザイナで必要です。
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public CommonDialog1Save As System.Windows.Forms.SaveFileDialog
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents Cancel As System.Windows.Forms.Button
	Public WithEvents Com As System.Windows.Forms.TextBox
	Public WithEvents Measure As System.Windows.Forms.TextBox
	Public WithEvents Gate As System.Windows.Forms.TextBox
	Public WithEvents Element As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents MeasureStop As System.Windows.Forms.Button
	Public WithEvents MeasureStart As System.Windows.Forms.Button
	Public WithEvents SelfTest As System.Windows.Forms.Button
	Public WithEvents GATE10s As System.Windows.Forms.RadioButton
	Public WithEvents GATE1s As System.Windows.Forms.RadioButton
	Public WithEvents GATE01s As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents FINC As System.Windows.Forms.RadioButton
	Public WithEvents TOT As System.Windows.Forms.RadioButton
	Public WithEvents PWID As System.Windows.Forms.RadioButton
	Public WithEvents DUTY As System.Windows.Forms.RadioButton
	Public WithEvents PER As System.Windows.Forms.RadioButton
	Public WithEvents FINA As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents GpibClear As System.Windows.Forms.Button
	Public WithEvents MyGpAddress As System.Windows.Forms.TextBox
	Public WithEvents SC7206GpAddress As System.Windows.Forms.TextBox
	Public WithEvents CsvOff As System.Windows.Forms.RadioButton
	Public WithEvents CsvOn As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.CommonDialog1Save = New System.Windows.Forms.SaveFileDialog
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.Cancel = New System.Windows.Forms.Button
		Me.Com = New System.Windows.Forms.TextBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.Measure = New System.Windows.Forms.TextBox
		Me.Gate = New System.Windows.Forms.TextBox
		Me.Element = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.MeasureStop = New System.Windows.Forms.Button
		Me.MeasureStart = New System.Windows.Forms.Button
		Me.SelfTest = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.GATE10s = New System.Windows.Forms.RadioButton
		Me.GATE1s = New System.Windows.Forms.RadioButton
		Me.GATE01s = New System.Windows.Forms.RadioButton
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.FINC = New System.Windows.Forms.RadioButton
		Me.TOT = New System.Windows.Forms.RadioButton
		Me.PWID = New System.Windows.Forms.RadioButton
		Me.DUTY = New System.Windows.Forms.RadioButton
		Me.PER = New System.Windows.Forms.RadioButton
		Me.FINA = New System.Windows.Forms.RadioButton
		Me.GpibClear = New System.Windows.Forms.Button
		Me.MyGpAddress = New System.Windows.Forms.TextBox
		Me.SC7206GpAddress = New System.Windows.Forms.TextBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.CsvOff = New System.Windows.Forms.RadioButton
		Me.CsvOn = New System.Windows.Forms.RadioButton
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.PCIGPIBAX = New AxPCIGPIBAXLib.AxPCIGPIBAX
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame4.SuspendLayout()
		CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Timer1
		'
		Me.Timer1.Interval = 1
		'
		'Cancel
		'
		Me.Cancel.BackColor = System.Drawing.SystemColors.Control
		Me.Cancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.Cancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Cancel.Location = New System.Drawing.Point(232, 424)
		Me.Cancel.Name = "Cancel"
		Me.Cancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Cancel.Size = New System.Drawing.Size(81, 33)
		Me.Cancel.TabIndex = 29
		Me.Cancel.Text = "終了"
		Me.Cancel.UseVisualStyleBackColor = False
		'
		'Com
		'
		Me.Com.AcceptsReturn = True
		Me.Com.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.Com.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Com.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Com.Location = New System.Drawing.Point(24, 438)
		Me.Com.MaxLength = 0
		Me.Com.Name = "Com"
		Me.Com.ReadOnly = True
		Me.Com.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Com.Size = New System.Drawing.Size(201, 19)
		Me.Com.TabIndex = 28
		Me.Com.Text = "Text6"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.Measure)
		Me.Frame3.Controls.Add(Me.Gate)
		Me.Frame3.Controls.Add(Me.Element)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Controls.Add(Me.Label4)
		Me.Frame3.Controls.Add(Me.Label3)
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(16, 304)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(297, 105)
		Me.Frame3.TabIndex = 20
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "SC-7206 UNIVERSAL COUNTER"
		'
		'Measure
		'
		Me.Measure.AcceptsReturn = True
		Me.Measure.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.Measure.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Measure.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Measure.Location = New System.Drawing.Point(80, 64)
		Me.Measure.MaxLength = 0
		Me.Measure.Name = "Measure"
		Me.Measure.ReadOnly = True
		Me.Measure.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Measure.Size = New System.Drawing.Size(209, 19)
		Me.Measure.TabIndex = 26
		Me.Measure.Text = "Text5"
		'
		'Gate
		'
		Me.Gate.AcceptsReturn = True
		Me.Gate.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.Gate.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Gate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Gate.Location = New System.Drawing.Point(232, 33)
		Me.Gate.MaxLength = 0
		Me.Gate.Name = "Gate"
		Me.Gate.ReadOnly = True
		Me.Gate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Gate.Size = New System.Drawing.Size(57, 19)
		Me.Gate.TabIndex = 24
		Me.Gate.Text = "Text4"
		Me.Gate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Element
		'
		Me.Element.AcceptsReturn = True
		Me.Element.BackColor = System.Drawing.SystemColors.InactiveBorder
		Me.Element.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Element.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Element.Location = New System.Drawing.Point(80, 30)
		Me.Element.MaxLength = 0
		Me.Element.Name = "Element"
		Me.Element.ReadOnly = True
		Me.Element.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Element.Size = New System.Drawing.Size(53, 19)
		Me.Element.TabIndex = 22
		Me.Element.Text = "Text3"
		Me.Element.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(14, 64)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(51, 17)
		Me.Label5.TabIndex = 25
		Me.Label5.Text = "計測値："
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(154, 36)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(71, 17)
		Me.Label4.TabIndex = 23
		Me.Label4.Text = "GATE時間："
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(6, 33)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(68, 17)
		Me.Label3.TabIndex = 21
		Me.Label3.Text = "測定要素："
		'
		'MeasureStop
		'
		Me.MeasureStop.BackColor = System.Drawing.SystemColors.Control
		Me.MeasureStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.MeasureStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MeasureStop.Location = New System.Drawing.Point(256, 248)
		Me.MeasureStop.Name = "MeasureStop"
		Me.MeasureStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MeasureStop.Size = New System.Drawing.Size(57, 33)
		Me.MeasureStop.TabIndex = 19
		Me.MeasureStop.Text = "計測中止"
		Me.MeasureStop.UseVisualStyleBackColor = False
		'
		'MeasureStart
		'
		Me.MeasureStart.BackColor = System.Drawing.SystemColors.Control
		Me.MeasureStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.MeasureStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.MeasureStart.Location = New System.Drawing.Point(184, 248)
		Me.MeasureStart.Name = "MeasureStart"
		Me.MeasureStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MeasureStart.Size = New System.Drawing.Size(57, 33)
		Me.MeasureStart.TabIndex = 18
		Me.MeasureStart.Text = "計測開始"
		Me.MeasureStart.UseVisualStyleBackColor = False
		'
		'SelfTest
		'
		Me.SelfTest.BackColor = System.Drawing.SystemColors.Control
		Me.SelfTest.Cursor = System.Windows.Forms.Cursors.Default
		Me.SelfTest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.SelfTest.Location = New System.Drawing.Point(184, 64)
		Me.SelfTest.Name = "SelfTest"
		Me.SelfTest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SelfTest.Size = New System.Drawing.Size(129, 41)
		Me.SelfTest.TabIndex = 17
		Me.SelfTest.Text = "SC-7206 SELF TEST"
		Me.SelfTest.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.GATE10s)
		Me.Frame2.Controls.Add(Me.GATE1s)
		Me.Frame2.Controls.Add(Me.GATE01s)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(184, 112)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(129, 57)
		Me.Frame2.TabIndex = 13
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "GATE設定"
		'
		'GATE10s
		'
		Me.GATE10s.BackColor = System.Drawing.SystemColors.Control
		Me.GATE10s.Cursor = System.Windows.Forms.Cursors.Default
		Me.GATE10s.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GATE10s.Location = New System.Drawing.Point(16, 32)
		Me.GATE10s.Name = "GATE10s"
		Me.GATE10s.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GATE10s.Size = New System.Drawing.Size(57, 17)
		Me.GATE10s.TabIndex = 16
		Me.GATE10s.TabStop = True
		Me.GATE10s.Text = "10s"
		Me.GATE10s.UseVisualStyleBackColor = False
		'
		'GATE1s
		'
		Me.GATE1s.BackColor = System.Drawing.SystemColors.Control
		Me.GATE1s.Cursor = System.Windows.Forms.Cursors.Default
		Me.GATE1s.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GATE1s.Location = New System.Drawing.Point(64, 16)
		Me.GATE1s.Name = "GATE1s"
		Me.GATE1s.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GATE1s.Size = New System.Drawing.Size(57, 17)
		Me.GATE1s.TabIndex = 15
		Me.GATE1s.TabStop = True
		Me.GATE1s.Text = "1s"
		Me.GATE1s.UseVisualStyleBackColor = False
		'
		'GATE01s
		'
		Me.GATE01s.BackColor = System.Drawing.SystemColors.Control
		Me.GATE01s.Cursor = System.Windows.Forms.Cursors.Default
		Me.GATE01s.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GATE01s.Location = New System.Drawing.Point(16, 16)
		Me.GATE01s.Name = "GATE01s"
		Me.GATE01s.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GATE01s.Size = New System.Drawing.Size(57, 17)
		Me.GATE01s.TabIndex = 14
		Me.GATE01s.TabStop = True
		Me.GATE01s.Text = "0.1s"
		Me.GATE01s.UseVisualStyleBackColor = False
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.FINC)
		Me.Frame1.Controls.Add(Me.TOT)
		Me.Frame1.Controls.Add(Me.PWID)
		Me.Frame1.Controls.Add(Me.DUTY)
		Me.Frame1.Controls.Add(Me.PER)
		Me.Frame1.Controls.Add(Me.FINA)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(16, 112)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(153, 129)
		Me.Frame1.TabIndex = 6
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "FUNCTION設定"
		'
		'FINC
		'
		Me.FINC.BackColor = System.Drawing.SystemColors.Control
		Me.FINC.Cursor = System.Windows.Forms.Cursors.Default
		Me.FINC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FINC.Location = New System.Drawing.Point(16, 104)
		Me.FINC.Name = "FINC"
		Me.FINC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FINC.Size = New System.Drawing.Size(113, 17)
		Me.FINC.TabIndex = 12
		Me.FINC.TabStop = True
		Me.FINC.Text = "FREQ C (FINC)"
		Me.FINC.UseVisualStyleBackColor = False
		'
		'TOT
		'
		Me.TOT.BackColor = System.Drawing.SystemColors.Control
		Me.TOT.Cursor = System.Windows.Forms.Cursors.Default
		Me.TOT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.TOT.Location = New System.Drawing.Point(16, 88)
		Me.TOT.Name = "TOT"
		Me.TOT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TOT.Size = New System.Drawing.Size(121, 17)
		Me.TOT.TabIndex = 11
		Me.TOT.TabStop = True
		Me.TOT.Text = "TOT A (TOT)"
		Me.TOT.UseVisualStyleBackColor = False
		'
		'PWID
		'
		Me.PWID.BackColor = System.Drawing.SystemColors.Control
		Me.PWID.Cursor = System.Windows.Forms.Cursors.Default
		Me.PWID.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PWID.Location = New System.Drawing.Point(16, 72)
		Me.PWID.Name = "PWID"
		Me.PWID.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PWID.Size = New System.Drawing.Size(121, 17)
		Me.PWID.TabIndex = 10
		Me.PWID.TabStop = True
		Me.PWID.Text = "P.W A (PWID)"
		Me.PWID.UseVisualStyleBackColor = False
		'
		'DUTY
		'
		Me.DUTY.BackColor = System.Drawing.SystemColors.Control
		Me.DUTY.Cursor = System.Windows.Forms.Cursors.Default
		Me.DUTY.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DUTY.Location = New System.Drawing.Point(16, 56)
		Me.DUTY.Name = "DUTY"
		Me.DUTY.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.DUTY.Size = New System.Drawing.Size(121, 17)
		Me.DUTY.TabIndex = 9
		Me.DUTY.TabStop = True
		Me.DUTY.Text = "DUTY A (DUTY)"
		Me.DUTY.UseVisualStyleBackColor = False
		'
		'PER
		'
		Me.PER.BackColor = System.Drawing.SystemColors.Control
		Me.PER.Cursor = System.Windows.Forms.Cursors.Default
		Me.PER.ForeColor = System.Drawing.SystemColors.ControlText
		Me.PER.Location = New System.Drawing.Point(16, 40)
		Me.PER.Name = "PER"
		Me.PER.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.PER.Size = New System.Drawing.Size(121, 17)
		Me.PER.TabIndex = 8
		Me.PER.TabStop = True
		Me.PER.Text = "PERI A (PER)"
		Me.PER.UseVisualStyleBackColor = False
		'
		'FINA
		'
		Me.FINA.BackColor = System.Drawing.SystemColors.Control
		Me.FINA.Cursor = System.Windows.Forms.Cursors.Default
		Me.FINA.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FINA.Location = New System.Drawing.Point(16, 24)
		Me.FINA.Name = "FINA"
		Me.FINA.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FINA.Size = New System.Drawing.Size(121, 17)
		Me.FINA.TabIndex = 7
		Me.FINA.TabStop = True
		Me.FINA.Text = "FREQ A (FINA)"
		Me.FINA.UseVisualStyleBackColor = False
		'
		'GpibClear
		'
		Me.GpibClear.BackColor = System.Drawing.SystemColors.Control
		Me.GpibClear.Cursor = System.Windows.Forms.Cursors.Default
		Me.GpibClear.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GpibClear.Location = New System.Drawing.Point(184, 16)
		Me.GpibClear.Name = "GpibClear"
		Me.GpibClear.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GpibClear.Size = New System.Drawing.Size(129, 41)
		Me.GpibClear.TabIndex = 5
		Me.GpibClear.Text = "GPIB 初期化"
		Me.GpibClear.UseVisualStyleBackColor = False
		'
		'MyGpAddress
		'
		Me.MyGpAddress.AcceptsReturn = True
		Me.MyGpAddress.BackColor = System.Drawing.SystemColors.ActiveBorder
		Me.MyGpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.MyGpAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.MyGpAddress.Location = New System.Drawing.Point(56, 80)
		Me.MyGpAddress.MaxLength = 0
		Me.MyGpAddress.Name = "MyGpAddress"
		Me.MyGpAddress.ReadOnly = True
		Me.MyGpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MyGpAddress.Size = New System.Drawing.Size(25, 19)
		Me.MyGpAddress.TabIndex = 4
		Me.MyGpAddress.Text = "Text2"
		Me.MyGpAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'SC7206GpAddress
		'
		Me.SC7206GpAddress.AcceptsReturn = True
		Me.SC7206GpAddress.BackColor = System.Drawing.SystemColors.Window
		Me.SC7206GpAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.SC7206GpAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.SC7206GpAddress.Location = New System.Drawing.Point(56, 32)
		Me.SC7206GpAddress.MaxLength = 0
		Me.SC7206GpAddress.Name = "SC7206GpAddress"
		Me.SC7206GpAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.SC7206GpAddress.Size = New System.Drawing.Size(25, 19)
		Me.SC7206GpAddress.TabIndex = 3
		Me.SC7206GpAddress.Text = "Text1"
		Me.SC7206GpAddress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.CsvOff)
		Me.Frame4.Controls.Add(Me.CsvOn)
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(184, 184)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(129, 57)
		Me.Frame4.TabIndex = 30
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "CSV保存設定"
		'
		'CsvOff
		'
		Me.CsvOff.BackColor = System.Drawing.SystemColors.Control
		Me.CsvOff.Cursor = System.Windows.Forms.Cursors.Default
		Me.CsvOff.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CsvOff.Location = New System.Drawing.Point(16, 32)
		Me.CsvOff.Name = "CsvOff"
		Me.CsvOff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CsvOff.Size = New System.Drawing.Size(105, 17)
		Me.CsvOff.TabIndex = 32
		Me.CsvOff.TabStop = True
		Me.CsvOff.Text = "CSV保存しない"
		Me.CsvOff.UseVisualStyleBackColor = False
		'
		'CsvOn
		'
		Me.CsvOn.BackColor = System.Drawing.SystemColors.Control
		Me.CsvOn.Cursor = System.Windows.Forms.Cursors.Default
		Me.CsvOn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CsvOn.Location = New System.Drawing.Point(16, 16)
		Me.CsvOn.Name = "CsvOn"
		Me.CsvOn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CsvOn.Size = New System.Drawing.Size(105, 17)
		Me.CsvOn.TabIndex = 31
		Me.CsvOn.TabStop = True
		Me.CsvOn.Text = "CSV保存する"
		Me.CsvOn.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(24, 422)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(49, 17)
		Me.Label6.TabIndex = 27
		Me.Label6.Text = "各ｺﾏﾝﾄﾞ"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(16, 64)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(112, 17)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "PCI - GPIB ｱﾄﾞﾚｽ"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(112, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "SC7206 GPIBｱﾄﾞﾚｽ"
		'
		'PCIGPIBAX
		'
		Me.PCIGPIBAX.Enabled = True
		Me.PCIGPIBAX.Location = New System.Drawing.Point(133, 36)
		Me.PCIGPIBAX.Name = "PCIGPIBAX"
		Me.PCIGPIBAX.OcxState = CType(resources.GetObject("PCIGPIBAX.OcxState"), System.Windows.Forms.AxHost.State)
		Me.PCIGPIBAX.Size = New System.Drawing.Size(45, 45)
		Me.PCIGPIBAX.TabIndex = 31
		'
		'Form1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(337, 469)
		Me.Controls.Add(Me.PCIGPIBAX)
		Me.Controls.Add(Me.Cancel)
		Me.Controls.Add(Me.Com)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.MeasureStop)
		Me.Controls.Add(Me.MeasureStart)
		Me.Controls.Add(Me.SelfTest)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.GpibClear)
		Me.Controls.Add(Me.MyGpAddress)
		Me.Controls.Add(Me.SC7206GpAddress)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "Form1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "SC7206 SAMPLE"
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		CType(Me.PCIGPIBAX, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents PCIGPIBAX As AxPCIGPIBAXLib.AxPCIGPIBAX
#End Region
End Class
