Partial Class Form1
#Region "Windows Form Designer generated code "
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents _Label1_4 As System.Windows.Forms.Label
	Public WithEvents LabReady As System.Windows.Forms.Label
	Public WithEvents LabField As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents ID As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents CmdCreateProbe As System.Windows.Forms.Button
	Public WithEvents CmdReadBattery As System.Windows.Forms.Button
	Public WithEvents CmdReadTemp As System.Windows.Forms.Button
	Public WithEvents CmbCommType As System.Windows.Forms.ComboBox
	Public WithEvents CmbFamily As System.Windows.Forms.ComboBox
	Public WithEvents TimerCommandProbe As AxHIRESTIMERLib.AxHiResTimer
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents LabStatus As System.Windows.Forms.Label
	Public WithEvents TimerClearMsg As AxHIRESTIMERLib.AxHiResTimer
	Public WithEvents cmbRange As System.Windows.Forms.ComboBox
	Public WithEvents cmbUnits As System.Windows.Forms.ComboBox
	Public WithEvents LstErrors As System.Windows.Forms.ListBox
	Public WithEvents _ID_8 As System.Windows.Forms.Label
	Public WithEvents TimerSampleRate As AxHIRESTIMERLib.AxHiResTimer
	Public WithEvents CmdZero As System.Windows.Forms.Button
	Public WithEvents _LabField_0 As System.Windows.Forms.Label
	Public WithEvents _ID_9 As System.Windows.Forms.Label
	Public WithEvents _LabField_1 As System.Windows.Forms.Label
	Public WithEvents _LabField_2 As System.Windows.Forms.Label
	Public WithEvents _LabField_3 As System.Windows.Forms.Label
	Public WithEvents LabBattery As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_2 As System.Windows.Forms.Label
	Public WithEvents _Label1_3 As System.Windows.Forms.Label
	Public WithEvents LabTemperature As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents LabUnits As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents _ID_7 As System.Windows.Forms.Label
	Public WithEvents LabSampleRate As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents _ID_3 As System.Windows.Forms.Label
	Public WithEvents _ID_6 As System.Windows.Forms.Label
	Public WithEvents _ID_2 As System.Windows.Forms.Label
	Public WithEvents _ID_1 As System.Windows.Forms.Label
	Public WithEvents _ID_0 As System.Windows.Forms.Label
	Public WithEvents _ID_4 As System.Windows.Forms.Label
	Public WithEvents _ID_5 As System.Windows.Forms.Label
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Private components As System.ComponentModel.IContainer

	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Form1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.TimerClearMsg = New AxHIRESTIMERLib.AxHiResTimer
		Me.cmbRange = New System.Windows.Forms.ComboBox
		Me.cmbUnits = New System.Windows.Forms.ComboBox
		Me.LstErrors = New System.Windows.Forms.ListBox
		Me.TimerSampleRate = New AxHIRESTIMERLib.AxHiResTimer
		Me.CmdZero = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me._LabField_0 = New System.Windows.Forms.Label
		Me._LabField_1 = New System.Windows.Forms.Label
		Me._LabField_2 = New System.Windows.Forms.Label
		Me._LabField_3 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_2 = New System.Windows.Forms.Label
		Me._Label1_3 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.LabUnits = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.LabSampleRate = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me._ID_3 = New System.Windows.Forms.Label
		Me._ID_2 = New System.Windows.Forms.Label
		Me._ID_1 = New System.Windows.Forms.Label
		Me._ID_0 = New System.Windows.Forms.Label
		Me._ID_4 = New System.Windows.Forms.Label
		Me._ID_5 = New System.Windows.Forms.Label
		Me._ID_6 = New System.Windows.Forms.Label
		Me._ID_7 = New System.Windows.Forms.Label
		Me.LabTemperature = New System.Windows.Forms.Label
		Me.LabBattery = New System.Windows.Forms.Label
		Me._ID_9 = New System.Windows.Forms.Label
		Me._ID_8 = New System.Windows.Forms.Label
		Me.LabStatus = New System.Windows.Forms.Label
		Me.TimerCommandProbe = New AxHIRESTIMERLib.AxHiResTimer
		Me.CmbFamily = New System.Windows.Forms.ComboBox
		Me.CmbCommType = New System.Windows.Forms.ComboBox
		Me.CmdReadTemp = New System.Windows.Forms.Button
		Me.CmdReadBattery = New System.Windows.Forms.Button
		Me.CmdCreateProbe = New System.Windows.Forms.Button
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me._Label1_4 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.LabReady = New System.Windows.Forms.Label
		Me.ID = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.LabField = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		CType(Me.TimerClearMsg, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TimerSampleRate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		CType(Me.TimerCommandProbe, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ID, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.LabField, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TimerClearMsg
		'
		Me.TimerClearMsg.Location = New System.Drawing.Point(496, 112)
		Me.TimerClearMsg.Name = "TimerClearMsg"
		Me.TimerClearMsg.OcxState = CType(resources.GetObject("TimerClearMsg.OcxState"), System.Windows.Forms.AxHost.State)
		Me.TimerClearMsg.Size = New System.Drawing.Size(32, 32)
		Me.TimerClearMsg.TabIndex = 0
		'
		'cmbRange
		'
		Me.cmbRange.BackColor = System.Drawing.SystemColors.Window
		Me.cmbRange.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbRange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbRange.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRange.Items.AddRange(New Object() {"Auto", "Range 1", "Range 2", "Range 3", "Range 4", "Range 5"})
		Me.cmbRange.Location = New System.Drawing.Point(8, 368)
		Me.cmbRange.Name = "cmbRange"
		Me.cmbRange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbRange.Size = New System.Drawing.Size(89, 22)
		Me.cmbRange.TabIndex = 24
		'
		'cmbUnits
		'
		Me.cmbUnits.BackColor = System.Drawing.SystemColors.Window
		Me.cmbUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbUnits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbUnits.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbUnits.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbUnits.Items.AddRange(New Object() {"Unit 1", "Unit 2", "Unit 3"})
		Me.cmbUnits.Location = New System.Drawing.Point(8, 320)
		Me.cmbUnits.Name = "cmbUnits"
		Me.cmbUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbUnits.Size = New System.Drawing.Size(89, 22)
		Me.cmbUnits.TabIndex = 23
		'
		'LstErrors
		'
		Me.LstErrors.BackColor = System.Drawing.SystemColors.Window
		Me.LstErrors.Cursor = System.Windows.Forms.Cursors.Default
		Me.LstErrors.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LstErrors.ForeColor = System.Drawing.SystemColors.WindowText
		Me.LstErrors.ItemHeight = 14
		Me.LstErrors.Location = New System.Drawing.Point(264, 256)
		Me.LstErrors.Name = "LstErrors"
		Me.LstErrors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LstErrors.Size = New System.Drawing.Size(209, 130)
		Me.LstErrors.TabIndex = 22
		'
		'TimerSampleRate
		'
		Me.TimerSampleRate.Location = New System.Drawing.Point(496, 32)
		Me.TimerSampleRate.Name = "TimerSampleRate"
		Me.TimerSampleRate.OcxState = CType(resources.GetObject("TimerSampleRate.OcxState"), System.Windows.Forms.AxHost.State)
		Me.TimerSampleRate.Size = New System.Drawing.Size(32, 32)
		Me.TimerSampleRate.TabIndex = 25
		'
		'CmdZero
		'
		Me.CmdZero.BackColor = System.Drawing.SystemColors.Control
		Me.CmdZero.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdZero.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdZero.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdZero.Location = New System.Drawing.Point(128, 368)
		Me.CmdZero.Name = "CmdZero"
		Me.CmdZero.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdZero.Size = New System.Drawing.Size(113, 20)
		Me.CmdZero.TabIndex = 21
		Me.CmdZero.Text = "Zero"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.AddRange(New System.Windows.Forms.Control() {Me._LabField_0, Me._LabField_1, Me._LabField_2, Me._LabField_3, Me._Label1_0, Me._Label1_1, Me._Label1_2, Me._Label1_3})
		Me.Frame2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(8, 8)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(225, 169)
		Me.Frame2.TabIndex = 7
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Field"
		'
		'_LabField_0
		'
		Me._LabField_0.BackColor = System.Drawing.SystemColors.Control
		Me._LabField_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabField_0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabField_0.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabField.SetIndex(Me._LabField_0, CType(0, Short))
		Me._LabField_0.Location = New System.Drawing.Point(48, 64)
		Me._LabField_0.Name = "_LabField_0"
		Me._LabField_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabField_0.Size = New System.Drawing.Size(147, 32)
		Me._LabField_0.TabIndex = 15
		Me._LabField_0.Text = "0.0"
		'
		'_LabField_1
		'
		Me._LabField_1.BackColor = System.Drawing.SystemColors.Control
		Me._LabField_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabField_1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabField_1.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabField.SetIndex(Me._LabField_1, CType(1, Short))
		Me._LabField_1.Location = New System.Drawing.Point(48, 96)
		Me._LabField_1.Name = "_LabField_1"
		Me._LabField_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabField_1.Size = New System.Drawing.Size(147, 32)
		Me._LabField_1.TabIndex = 14
		Me._LabField_1.Text = "0.0"
		'
		'_LabField_2
		'
		Me._LabField_2.BackColor = System.Drawing.SystemColors.Control
		Me._LabField_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabField_2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabField_2.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabField.SetIndex(Me._LabField_2, CType(2, Short))
		Me._LabField_2.Location = New System.Drawing.Point(48, 128)
		Me._LabField_2.Name = "_LabField_2"
		Me._LabField_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabField_2.Size = New System.Drawing.Size(147, 32)
		Me._LabField_2.TabIndex = 13
		Me._LabField_2.Text = "0.0"
		'
		'_LabField_3
		'
		Me._LabField_3.BackColor = System.Drawing.SystemColors.Control
		Me._LabField_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._LabField_3.Font = New System.Drawing.Font("Arial", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._LabField_3.ForeColor = System.Drawing.Color.Blue
		Me.LabField.SetIndex(Me._LabField_3, CType(3, Short))
		Me._LabField_3.Location = New System.Drawing.Point(48, 24)
		Me._LabField_3.Name = "_LabField_3"
		Me._LabField_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LabField_3.Size = New System.Drawing.Size(168, 33)
		Me._LabField_3.TabIndex = 12
		Me._LabField_3.Text = "0.0"
		'
		'_Label1_0
		'
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(16, 64)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(24, 24)
		Me._Label1_0.TabIndex = 11
		Me._Label1_0.Text = "X"
		'
		'_Label1_1
		'
		Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(16, 96)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(24, 24)
		Me._Label1_1.TabIndex = 10
		Me._Label1_1.Text = "Y"
		'
		'_Label1_2
		'
		Me._Label1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_2.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_2, CType(2, Short))
		Me._Label1_2.Location = New System.Drawing.Point(16, 128)
		Me._Label1_2.Name = "_Label1_2"
		Me._Label1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_2.Size = New System.Drawing.Size(24, 24)
		Me._Label1_2.TabIndex = 9
		Me._Label1_2.Text = "Z"
		'
		'_Label1_3
		'
		Me._Label1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_3.Font = New System.Drawing.Font("Arial", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_3, CType(3, Short))
		Me._Label1_3.Location = New System.Drawing.Point(16, 27)
		Me._Label1_3.Name = "_Label1_3"
		Me._Label1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_3.Size = New System.Drawing.Size(24, 33)
		Me._Label1_3.TabIndex = 8
		Me._Label1_3.Text = "F"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.AddRange(New System.Windows.Forms.Control() {Me.LabUnits, Me.Label4, Me.LabSampleRate, Me.Label2, Me._ID_3, Me._ID_2, Me._ID_1, Me._ID_0, Me._ID_4, Me._ID_5, Me._ID_6, Me._ID_7, Me.LabTemperature, Me.LabBattery, Me._ID_9, Me._ID_8, Me.LabStatus})
		Me.Frame1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(264, 8)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(209, 217)
		Me.Frame1.TabIndex = 5
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Probe Status"
		'
		'LabUnits
		'
		Me.LabUnits.BackColor = System.Drawing.SystemColors.Control
		Me.LabUnits.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabUnits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabUnits.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabUnits.Location = New System.Drawing.Point(104, 96)
		Me.LabUnits.Name = "LabUnits"
		Me.LabUnits.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabUnits.Size = New System.Drawing.Size(57, 17)
		Me.LabUnits.TabIndex = 38
		Me.LabUnits.Text = "V/m"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(8, 96)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(73, 17)
		Me.Label4.TabIndex = 37
		Me.Label4.Text = "Units"
		'
		'LabSampleRate
		'
		Me.LabSampleRate.BackColor = System.Drawing.SystemColors.Control
		Me.LabSampleRate.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabSampleRate.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabSampleRate.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabSampleRate.Location = New System.Drawing.Point(104, 144)
		Me.LabSampleRate.Name = "LabSampleRate"
		Me.LabSampleRate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabSampleRate.Size = New System.Drawing.Size(33, 17)
		Me.LabSampleRate.TabIndex = 36
		Me.LabSampleRate.Text = "0"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 144)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 17)
		Me.Label2.TabIndex = 35
		Me.Label2.Text = "Sample Rate"
		'
		'_ID_3
		'
		Me._ID_3.BackColor = System.Drawing.SystemColors.Control
		Me._ID_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_3.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ID.SetIndex(Me._ID_3, CType(3, Short))
		Me._ID_3.Location = New System.Drawing.Point(104, 72)
		Me._ID_3.Name = "_ID_3"
		Me._ID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_3.Size = New System.Drawing.Size(93, 17)
		Me._ID_3.TabIndex = 34
		'
		'_ID_2
		'
		Me._ID_2.BackColor = System.Drawing.SystemColors.Control
		Me._ID_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_2.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ID.SetIndex(Me._ID_2, CType(2, Short))
		Me._ID_2.Location = New System.Drawing.Point(104, 56)
		Me._ID_2.Name = "_ID_2"
		Me._ID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_2.Size = New System.Drawing.Size(93, 17)
		Me._ID_2.TabIndex = 33
		'
		'_ID_1
		'
		Me._ID_1.BackColor = System.Drawing.SystemColors.Control
		Me._ID_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_1.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ID.SetIndex(Me._ID_1, CType(1, Short))
		Me._ID_1.Location = New System.Drawing.Point(104, 40)
		Me._ID_1.Name = "_ID_1"
		Me._ID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_1.Size = New System.Drawing.Size(93, 17)
		Me._ID_1.TabIndex = 32
		'
		'_ID_0
		'
		Me._ID_0.BackColor = System.Drawing.SystemColors.Control
		Me._ID_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_0.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ID.SetIndex(Me._ID_0, CType(0, Short))
		Me._ID_0.Location = New System.Drawing.Point(104, 24)
		Me._ID_0.Name = "_ID_0"
		Me._ID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_0.Size = New System.Drawing.Size(93, 17)
		Me._ID_0.TabIndex = 31
		'
		'_ID_4
		'
		Me._ID_4.BackColor = System.Drawing.SystemColors.Control
		Me._ID_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ID.SetIndex(Me._ID_4, CType(4, Short))
		Me._ID_4.Location = New System.Drawing.Point(8, 24)
		Me._ID_4.Name = "_ID_4"
		Me._ID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_4.Size = New System.Drawing.Size(67, 17)
		Me._ID_4.TabIndex = 30
		Me._ID_4.Text = "Model"
		'
		'_ID_5
		'
		Me._ID_5.BackColor = System.Drawing.SystemColors.Control
		Me._ID_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ID.SetIndex(Me._ID_5, CType(5, Short))
		Me._ID_5.Location = New System.Drawing.Point(8, 40)
		Me._ID_5.Name = "_ID_5"
		Me._ID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_5.Size = New System.Drawing.Size(67, 17)
		Me._ID_5.TabIndex = 29
		Me._ID_5.Text = "S/N"
		'
		'_ID_6
		'
		Me._ID_6.BackColor = System.Drawing.SystemColors.Control
		Me._ID_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ID.SetIndex(Me._ID_6, CType(6, Short))
		Me._ID_6.Location = New System.Drawing.Point(8, 56)
		Me._ID_6.Name = "_ID_6"
		Me._ID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_6.Size = New System.Drawing.Size(67, 17)
		Me._ID_6.TabIndex = 28
		Me._ID_6.Text = "Cal Date"
		'
		'_ID_7
		'
		Me._ID_7.BackColor = System.Drawing.SystemColors.Control
		Me._ID_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ID.SetIndex(Me._ID_7, CType(7, Short))
		Me._ID_7.Location = New System.Drawing.Point(8, 72)
		Me._ID_7.Name = "_ID_7"
		Me._ID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_7.Size = New System.Drawing.Size(67, 17)
		Me._ID_7.TabIndex = 27
		Me._ID_7.Text = "Firmware"
		'
		'LabTemperature
		'
		Me.LabTemperature.BackColor = System.Drawing.SystemColors.Control
		Me.LabTemperature.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabTemperature.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabTemperature.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabTemperature.Location = New System.Drawing.Point(104, 128)
		Me.LabTemperature.Name = "LabTemperature"
		Me.LabTemperature.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabTemperature.Size = New System.Drawing.Size(65, 17)
		Me.LabTemperature.TabIndex = 19
		Me.LabTemperature.Text = "C"
		'
		'LabBattery
		'
		Me.LabBattery.BackColor = System.Drawing.SystemColors.Control
		Me.LabBattery.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabBattery.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabBattery.ForeColor = System.Drawing.Color.FromARGB(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LabBattery.Location = New System.Drawing.Point(104, 112)
		Me.LabBattery.Name = "LabBattery"
		Me.LabBattery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabBattery.Size = New System.Drawing.Size(65, 17)
		Me.LabBattery.TabIndex = 18
		Me.LabBattery.Text = "%"
		'
		'_ID_9
		'
		Me._ID_9.BackColor = System.Drawing.SystemColors.Control
		Me._ID_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ID.SetIndex(Me._ID_9, CType(9, Short))
		Me._ID_9.Location = New System.Drawing.Point(8, 128)
		Me._ID_9.Name = "_ID_9"
		Me._ID_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_9.Size = New System.Drawing.Size(43, 17)
		Me._ID_9.TabIndex = 17
		Me._ID_9.Text = "Temp"
		'
		'_ID_8
		'
		Me._ID_8.BackColor = System.Drawing.SystemColors.Control
		Me._ID_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._ID_8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._ID_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ID.SetIndex(Me._ID_8, CType(8, Short))
		Me._ID_8.Location = New System.Drawing.Point(8, 112)
		Me._ID_8.Name = "_ID_8"
		Me._ID_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._ID_8.Size = New System.Drawing.Size(51, 17)
		Me._ID_8.TabIndex = 16
		Me._ID_8.Text = "Battery"
		'
		'LabStatus
		'
		Me.LabStatus.BackColor = System.Drawing.SystemColors.Control
		Me.LabStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabStatus.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabStatus.ForeColor = System.Drawing.Color.Black
		Me.LabStatus.Location = New System.Drawing.Point(8, 168)
		Me.LabStatus.Name = "LabStatus"
		Me.LabStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabStatus.Size = New System.Drawing.Size(169, 41)
		Me.LabStatus.TabIndex = 6
		Me.LabStatus.Text = "OK"
		'
		'TimerCommandProbe
		'
		Me.TimerCommandProbe.Location = New System.Drawing.Point(496, 72)
		Me.TimerCommandProbe.Name = "TimerCommandProbe"
		Me.TimerCommandProbe.OcxState = CType(resources.GetObject("TimerCommandProbe.OcxState"), System.Windows.Forms.AxHost.State)
		Me.TimerCommandProbe.Size = New System.Drawing.Size(32, 32)
		Me.TimerCommandProbe.TabIndex = 26
		'
		'CmbFamily
		'
		Me.CmbFamily.BackColor = System.Drawing.SystemColors.Window
		Me.CmbFamily.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbFamily.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmbFamily.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbFamily.Items.AddRange(New Object() {"HI-Any", "FP-Any", "HI-44xx MS", "HI-6005 MS", "HI-6005 HS", "Laser HS", "Virtual"})
		Me.CmbFamily.Location = New System.Drawing.Point(8, 208)
		Me.CmbFamily.Name = "CmbFamily"
		Me.CmbFamily.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmbFamily.Size = New System.Drawing.Size(105, 22)
		Me.CmbFamily.TabIndex = 4
		Me.CmbFamily.Text = "CmbFamily"
		'
		'CmbCommType
		'
		Me.CmbCommType.BackColor = System.Drawing.SystemColors.Window
		Me.CmbCommType.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmbCommType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.CmbCommType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmbCommType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.CmbCommType.Items.AddRange(New Object() {"Com1", "Com2", "Com3", "Com4", "ASRL5::INSTR", "Simulated"})
		Me.CmbCommType.Location = New System.Drawing.Point(8, 256)
		Me.CmbCommType.Name = "CmbCommType"
		Me.CmbCommType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmbCommType.Size = New System.Drawing.Size(105, 22)
		Me.CmbCommType.TabIndex = 3
		'
		'CmdReadTemp
		'
		Me.CmdReadTemp.BackColor = System.Drawing.SystemColors.Control
		Me.CmdReadTemp.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdReadTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdReadTemp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdReadTemp.Location = New System.Drawing.Point(128, 304)
		Me.CmdReadTemp.Name = "CmdReadTemp"
		Me.CmdReadTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdReadTemp.Size = New System.Drawing.Size(113, 20)
		Me.CmdReadTemp.TabIndex = 2
		Me.CmdReadTemp.Text = "Read Temperature"
		'
		'CmdReadBattery
		'
		Me.CmdReadBattery.BackColor = System.Drawing.SystemColors.Control
		Me.CmdReadBattery.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdReadBattery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdReadBattery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdReadBattery.Location = New System.Drawing.Point(128, 336)
		Me.CmdReadBattery.Name = "CmdReadBattery"
		Me.CmdReadBattery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdReadBattery.Size = New System.Drawing.Size(113, 20)
		Me.CmdReadBattery.TabIndex = 1
		Me.CmdReadBattery.Text = "Read Battery"
		'
		'CmdCreateProbe
		'
		Me.CmdCreateProbe.BackColor = System.Drawing.SystemColors.Control
		Me.CmdCreateProbe.Cursor = System.Windows.Forms.Cursors.Default
		Me.CmdCreateProbe.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CmdCreateProbe.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CmdCreateProbe.Location = New System.Drawing.Point(128, 208)
		Me.CmdCreateProbe.Name = "CmdCreateProbe"
		Me.CmdCreateProbe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CmdCreateProbe.Size = New System.Drawing.Size(113, 28)
		Me.CmdCreateProbe.TabIndex = 0
		Me.CmdCreateProbe.Text = "Start"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(264, 240)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(65, 17)
		Me.Label7.TabIndex = 41
		Me.Label7.Text = "Error Log"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 192)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(113, 17)
		Me.Label6.TabIndex = 40
		Me.Label6.Text = "Family"
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 240)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(97, 17)
		Me.Label5.TabIndex = 39
		Me.Label5.Text = "Connection"
		'
		'_Label1_4
		'
		Me._Label1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_4, CType(4, Short))
		Me._Label1_4.Location = New System.Drawing.Point(8, 352)
		Me._Label1_4.Name = "_Label1_4"
		Me._Label1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_4.Size = New System.Drawing.Size(97, 17)
		Me._Label1_4.TabIndex = 26
		Me._Label1_4.Text = "Range"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 304)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(65, 17)
		Me.Label3.TabIndex = 25
		Me.Label3.Text = "Units"
		'
		'LabReady
		'
		Me.LabReady.BackColor = System.Drawing.Color.Green
		Me.LabReady.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LabReady.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabReady.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabReady.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabReady.Location = New System.Drawing.Point(128, 256)
		Me.LabReady.Name = "LabReady"
		Me.LabReady.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabReady.Size = New System.Drawing.Size(113, 24)
		Me.LabReady.TabIndex = 20
		Me.LabReady.Text = "Ready"
		Me.LabReady.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Form1
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(486, 398)
		Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.TimerClearMsg, Me.cmbRange, Me.cmbUnits, Me.LstErrors, Me.TimerSampleRate, Me.CmdZero, Me.Frame2, Me.Frame1, Me.TimerCommandProbe, Me.CmbFamily, Me.CmbCommType, Me.CmdReadTemp, Me.CmdReadBattery, Me.CmdCreateProbe, Me.Label7, Me.Label6, Me.Label5, Me._Label1_4, Me.Label3, Me.LabReady})
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "Form1"
		Me.Text = "ObriDex DLL Example VB.NET    Copyright PRIVALIN-Garriza 2007"
		CType(Me.TimerClearMsg, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TimerSampleRate, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		CType(Me.TimerCommandProbe, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ID, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.LabField, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
