Option Strict Off
Option Explicit On 
Partial Friend Class Smp
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button_Demo = New System.Windows.Forms.Button
        Me.Button_Close = New System.Windows.Forms.Button
        Me.Button_Open = New System.Windows.Forms.Button
        Me.Button_End = New System.Windows.Forms.Button
        Me.Button_FastStop = New System.Windows.Forms.Button
        Me.Button_Reset = New System.Windows.Forms.Button
        Me.Button_Ccw_Index = New System.Windows.Forms.Button
        Me.Button_Cw_Index = New System.Windows.Forms.Button
        Me.Button_Rtn = New System.Windows.Forms.Button
        Me.Button_Org = New System.Windows.Forms.Button
        Me.Button_Ccw_Scan = New System.Windows.Forms.Button
        Me.Button_Cw_Scan = New System.Windows.Forms.Button
        Me.Button_DataSet = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label_Message = New System.Windows.Forms.Label
        Me.Label_NowAddress = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button_Env = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button_SlowStop = New System.Windows.Forms.Button
        Me.Button_ClrError = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button_ExtLatchClr = New System.Windows.Forms.Button
        Me.Button_ReadExtIn0 = New System.Windows.Forms.Button
        Me.Label_Message_ExtIO = New System.Windows.Forms.Label
        Me.Label_ExtIn3 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label_ExtIn1 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label_ExtIn2 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label_ExtIn0 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label_ExtOut3 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button_ExtOut3 = New System.Windows.Forms.Button
        Me.Label_ExtOut1 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Button_ExtOut1 = New System.Windows.Forms.Button
        Me.Label_ExtOut2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Button_ExtOut2 = New System.Windows.Forms.Button
        Me.Label_ExtOut0 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Button_ExtOut0 = New System.Windows.Forms.Button
        Me.Button_CloseExtIO = New System.Windows.Forms.Button
        Me.Button_OpenExtIO = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button_ReadSlaveIn0 = New System.Windows.Forms.Button
        Me.Label_Message_SlaveIO = New System.Windows.Forms.Label
        Me.Label_SlaveIn3 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label_SlaveIn1 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label_SlaveIn2 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label_SlaveIn0 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label_SlaveOut3 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Button_SlaveOut3 = New System.Windows.Forms.Button
        Me.Label_SlaveOut1 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Button_SlaveOut1 = New System.Windows.Forms.Button
        Me.Label_SlaveOut2 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Button_SlaveOut2 = New System.Windows.Forms.Button
        Me.Label_SlaveOut0 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Button_SlaveOut0 = New System.Windows.Forms.Button
        Me.Button_CloseSlaveIO = New System.Windows.Forms.Button
        Me.Button_OpenSlaveIO = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Demo
        '
        Me.Button_Demo.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Demo.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Demo.Enabled = False
        Me.Button_Demo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Demo.Location = New System.Drawing.Point(179, 297)
        Me.Button_Demo.Name = "Button_Demo"
        Me.Button_Demo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Demo.Size = New System.Drawing.Size(25, 25)
        Me.Button_Demo.TabIndex = 20
        Me.Button_Demo.UseVisualStyleBackColor = False
        '
        'Button_Close
        '
        Me.Button_Close.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Close.Enabled = False
        Me.Button_Close.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Close.Location = New System.Drawing.Point(313, 53)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Close.Size = New System.Drawing.Size(84, 25)
        Me.Button_Close.TabIndex = 11
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Button_Open
        '
        Me.Button_Open.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Open.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Open.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Open.Location = New System.Drawing.Point(313, 22)
        Me.Button_Open.Name = "Button_Open"
        Me.Button_Open.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Open.Size = New System.Drawing.Size(84, 25)
        Me.Button_Open.TabIndex = 10
        Me.Button_Open.Text = "Open"
        Me.Button_Open.UseVisualStyleBackColor = False
        '
        'Button_End
        '
        Me.Button_End.BackColor = System.Drawing.SystemColors.Control
        Me.Button_End.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_End.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_End.Location = New System.Drawing.Point(119, 12)
        Me.Button_End.Name = "Button_End"
        Me.Button_End.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_End.Size = New System.Drawing.Size(97, 25)
        Me.Button_End.TabIndex = 9
        Me.Button_End.Text = "End"
        Me.Button_End.UseVisualStyleBackColor = False
        '
        'Button_FastStop
        '
        Me.Button_FastStop.BackColor = System.Drawing.SystemColors.Control
        Me.Button_FastStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_FastStop.Enabled = False
        Me.Button_FastStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_FastStop.Location = New System.Drawing.Point(231, 70)
        Me.Button_FastStop.Name = "Button_FastStop"
        Me.Button_FastStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_FastStop.Size = New System.Drawing.Size(65, 25)
        Me.Button_FastStop.TabIndex = 8
        Me.Button_FastStop.Text = "Fast Stop"
        Me.Button_FastStop.UseVisualStyleBackColor = False
        '
        'Button_Reset
        '
        Me.Button_Reset.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Reset.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Reset.Enabled = False
        Me.Button_Reset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Reset.Location = New System.Drawing.Point(179, 103)
        Me.Button_Reset.Name = "Button_Reset"
        Me.Button_Reset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Reset.Size = New System.Drawing.Size(25, 25)
        Me.Button_Reset.TabIndex = 7
        Me.Button_Reset.UseVisualStyleBackColor = False
        '
        'Button_Ccw_Index
        '
        Me.Button_Ccw_Index.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Ccw_Index.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Ccw_Index.Enabled = False
        Me.Button_Ccw_Index.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Ccw_Index.Location = New System.Drawing.Point(96, 263)
        Me.Button_Ccw_Index.Name = "Button_Ccw_Index"
        Me.Button_Ccw_Index.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Ccw_Index.Size = New System.Drawing.Size(25, 25)
        Me.Button_Ccw_Index.TabIndex = 6
        Me.Button_Ccw_Index.Text = "-"
        Me.Button_Ccw_Index.UseVisualStyleBackColor = False
        '
        'Button_Cw_Index
        '
        Me.Button_Cw_Index.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Cw_Index.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Cw_Index.Enabled = False
        Me.Button_Cw_Index.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Cw_Index.Location = New System.Drawing.Point(262, 263)
        Me.Button_Cw_Index.Name = "Button_Cw_Index"
        Me.Button_Cw_Index.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Cw_Index.Size = New System.Drawing.Size(25, 25)
        Me.Button_Cw_Index.TabIndex = 5
        Me.Button_Cw_Index.Text = "+"
        Me.Button_Cw_Index.UseVisualStyleBackColor = False
        '
        'Button_Rtn
        '
        Me.Button_Rtn.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Rtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Rtn.Enabled = False
        Me.Button_Rtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Rtn.Location = New System.Drawing.Point(179, 231)
        Me.Button_Rtn.Name = "Button_Rtn"
        Me.Button_Rtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Rtn.Size = New System.Drawing.Size(25, 25)
        Me.Button_Rtn.TabIndex = 4
        Me.Button_Rtn.UseVisualStyleBackColor = False
        '
        'Button_Org
        '
        Me.Button_Org.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Org.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Org.Enabled = False
        Me.Button_Org.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Org.Location = New System.Drawing.Point(179, 200)
        Me.Button_Org.Name = "Button_Org"
        Me.Button_Org.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Org.Size = New System.Drawing.Size(25, 25)
        Me.Button_Org.TabIndex = 3
        Me.Button_Org.UseVisualStyleBackColor = False
        '
        'Button_Ccw_Scan
        '
        Me.Button_Ccw_Scan.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Ccw_Scan.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Ccw_Scan.Enabled = False
        Me.Button_Ccw_Scan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Ccw_Scan.Location = New System.Drawing.Point(96, 167)
        Me.Button_Ccw_Scan.Name = "Button_Ccw_Scan"
        Me.Button_Ccw_Scan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Ccw_Scan.Size = New System.Drawing.Size(25, 25)
        Me.Button_Ccw_Scan.TabIndex = 2
        Me.Button_Ccw_Scan.Text = "-"
        Me.Button_Ccw_Scan.UseVisualStyleBackColor = False
        '
        'Button_Cw_Scan
        '
        Me.Button_Cw_Scan.BackColor = System.Drawing.SystemColors.Control
        Me.Button_Cw_Scan.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_Cw_Scan.Enabled = False
        Me.Button_Cw_Scan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Cw_Scan.Location = New System.Drawing.Point(262, 167)
        Me.Button_Cw_Scan.Name = "Button_Cw_Scan"
        Me.Button_Cw_Scan.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_Cw_Scan.Size = New System.Drawing.Size(25, 25)
        Me.Button_Cw_Scan.TabIndex = 1
        Me.Button_Cw_Scan.Text = "+"
        Me.Button_Cw_Scan.UseVisualStyleBackColor = False
        '
        'Button_DataSet
        '
        Me.Button_DataSet.BackColor = System.Drawing.SystemColors.Control
        Me.Button_DataSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_DataSet.Enabled = False
        Me.Button_DataSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_DataSet.Location = New System.Drawing.Point(179, 134)
        Me.Button_DataSet.Name = "Button_DataSet"
        Me.Button_DataSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_DataSet.Size = New System.Drawing.Size(25, 25)
        Me.Button_DataSet.TabIndex = 0
        Me.Button_DataSet.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(24, 303)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 12)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Demo"
        '
        'Label_Message
        '
        Me.Label_Message.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Message.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Message.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Message.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Message.Location = New System.Drawing.Point(26, 380)
        Me.Label_Message.Name = "Label_Message"
        Me.Label_Message.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Message.Size = New System.Drawing.Size(371, 60)
        Me.Label_Message.TabIndex = 19
        Me.Label_Message.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_NowAddress
        '
        Me.Label_NowAddress.BackColor = System.Drawing.SystemColors.Control
        Me.Label_NowAddress.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_NowAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_NowAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_NowAddress.Location = New System.Drawing.Point(83, 40)
        Me.Label_NowAddress.Name = "Label_NowAddress"
        Me.Label_NowAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_NowAddress.Size = New System.Drawing.Size(213, 17)
        Me.Label_NowAddress.TabIndex = 18
        Me.Label_NowAddress.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(83, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(213, 12)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "X"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 271)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 12)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Index Drive"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 239)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(65, 12)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Rtn Drive"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 207)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Org Drive"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 175)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(65, 12)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Scan Drive"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 143)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(65, 12)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Data Set"
        '
        'Button_Env
        '
        Me.Button_Env.Location = New System.Drawing.Point(14, 12)
        Me.Button_Env.Name = "Button_Env"
        Me.Button_Env.Size = New System.Drawing.Size(96, 23)
        Me.Button_Env.TabIndex = 22
        Me.Button_Env.Text = "Environment"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Button_SlowStop)
        Me.GroupBox1.Controls.Add(Me.Button_ClrError)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Button_Open)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button_Demo)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Button_Close)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Button_FastStop)
        Me.GroupBox1.Controls.Add(Me.Label_NowAddress)
        Me.GroupBox1.Controls.Add(Me.Button_Reset)
        Me.GroupBox1.Controls.Add(Me.Label_Message)
        Me.GroupBox1.Controls.Add(Me.Button_Ccw_Index)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Button_Cw_Index)
        Me.GroupBox1.Controls.Add(Me.Button_DataSet)
        Me.GroupBox1.Controls.Add(Me.Button_Rtn)
        Me.GroupBox1.Controls.Add(Me.Button_Cw_Scan)
        Me.GroupBox1.Controls.Add(Me.Button_Org)
        Me.GroupBox1.Controls.Add(Me.Button_Ccw_Scan)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 43)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(410, 464)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Slave Address No.1"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(24, 109)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(65, 12)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "Reset"
        '
        'Button_SlowStop
        '
        Me.Button_SlowStop.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SlowStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_SlowStop.Enabled = False
        Me.Button_SlowStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SlowStop.Location = New System.Drawing.Point(96, 70)
        Me.Button_SlowStop.Name = "Button_SlowStop"
        Me.Button_SlowStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_SlowStop.Size = New System.Drawing.Size(65, 25)
        Me.Button_SlowStop.TabIndex = 24
        Me.Button_SlowStop.Text = "Slow Stop"
        Me.Button_SlowStop.UseVisualStyleBackColor = False
        '
        'Button_ClrError
        '
        Me.Button_ClrError.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ClrError.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ClrError.Enabled = False
        Me.Button_ClrError.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ClrError.Location = New System.Drawing.Point(179, 330)
        Me.Button_ClrError.Name = "Button_ClrError"
        Me.Button_ClrError.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ClrError.Size = New System.Drawing.Size(25, 25)
        Me.Button_ClrError.TabIndex = 22
        Me.Button_ClrError.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(24, 336)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Clear Error"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button_ExtLatchClr)
        Me.GroupBox2.Controls.Add(Me.Button_ReadExtIn0)
        Me.GroupBox2.Controls.Add(Me.Label_Message_ExtIO)
        Me.GroupBox2.Controls.Add(Me.Label_ExtIn3)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label_ExtIn1)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label_ExtIn2)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.Label_ExtIn0)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label_ExtOut3)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Button_ExtOut3)
        Me.GroupBox2.Controls.Add(Me.Label_ExtOut1)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Button_ExtOut1)
        Me.GroupBox2.Controls.Add(Me.Label_ExtOut2)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Button_ExtOut2)
        Me.GroupBox2.Controls.Add(Me.Label_ExtOut0)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Button_ExtOut0)
        Me.GroupBox2.Controls.Add(Me.Button_CloseExtIO)
        Me.GroupBox2.Controls.Add(Me.Button_OpenExtIO)
        Me.GroupBox2.Location = New System.Drawing.Point(428, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(375, 232)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Slave Address No.1"
        '
        'Button_ExtLatchClr
        '
        Me.Button_ExtLatchClr.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ExtLatchClr.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ExtLatchClr.Enabled = False
        Me.Button_ExtLatchClr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ExtLatchClr.Location = New System.Drawing.Point(261, 89)
        Me.Button_ExtLatchClr.Name = "Button_ExtLatchClr"
        Me.Button_ExtLatchClr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ExtLatchClr.Size = New System.Drawing.Size(102, 25)
        Me.Button_ExtLatchClr.TabIndex = 70
        Me.Button_ExtLatchClr.Text = "Latch Clear"
        Me.Button_ExtLatchClr.UseVisualStyleBackColor = False
        '
        'Button_ReadExtIn0
        '
        Me.Button_ReadExtIn0.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ReadExtIn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ReadExtIn0.Enabled = False
        Me.Button_ReadExtIn0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ReadExtIn0.Location = New System.Drawing.Point(6, 136)
        Me.Button_ReadExtIn0.Name = "Button_ReadExtIn0"
        Me.Button_ReadExtIn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ReadExtIn0.Size = New System.Drawing.Size(47, 25)
        Me.Button_ReadExtIn0.TabIndex = 69
        Me.Button_ReadExtIn0.Text = "Read"
        Me.Button_ReadExtIn0.UseVisualStyleBackColor = False
        '
        'Label_Message_ExtIO
        '
        Me.Label_Message_ExtIO.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Message_ExtIO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Message_ExtIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Message_ExtIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Message_ExtIO.Location = New System.Drawing.Point(10, 181)
        Me.Label_Message_ExtIO.Name = "Label_Message_ExtIO"
        Me.Label_Message_ExtIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Message_ExtIO.Size = New System.Drawing.Size(344, 44)
        Me.Label_Message_ExtIO.TabIndex = 68
        Me.Label_Message_ExtIO.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_ExtIn3
        '
        Me.Label_ExtIn3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtIn3.Location = New System.Drawing.Point(210, 136)
        Me.Label_ExtIn3.Name = "Label_ExtIn3"
        Me.Label_ExtIn3.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtIn3.TabIndex = 67
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(208, 114)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(47, 12)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "IN03"
        '
        'Label_ExtIn1
        '
        Me.Label_ExtIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtIn1.Location = New System.Drawing.Point(109, 136)
        Me.Label_ExtIn1.Name = "Label_ExtIn1"
        Me.Label_ExtIn1.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtIn1.TabIndex = 65
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(107, 114)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(47, 12)
        Me.Label23.TabIndex = 64
        Me.Label23.Text = "IN01"
        '
        'Label_ExtIn2
        '
        Me.Label_ExtIn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtIn2.Location = New System.Drawing.Point(160, 136)
        Me.Label_ExtIn2.Name = "Label_ExtIn2"
        Me.Label_ExtIn2.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtIn2.TabIndex = 63
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(158, 114)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(47, 12)
        Me.Label25.TabIndex = 62
        Me.Label25.Text = "IN02"
        '
        'Label_ExtIn0
        '
        Me.Label_ExtIn0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtIn0.Location = New System.Drawing.Point(60, 136)
        Me.Label_ExtIn0.Name = "Label_ExtIn0"
        Me.Label_ExtIn0.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtIn0.TabIndex = 61
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(58, 114)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(47, 12)
        Me.Label27.TabIndex = 60
        Me.Label27.Text = "IN00"
        '
        'Label_ExtOut3
        '
        Me.Label_ExtOut3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtOut3.Location = New System.Drawing.Point(210, 84)
        Me.Label_ExtOut3.Name = "Label_ExtOut3"
        Me.Label_ExtOut3.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtOut3.TabIndex = 59
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(208, 41)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(47, 12)
        Me.Label19.TabIndex = 58
        Me.Label19.Text = "OUT03"
        '
        'Button_ExtOut3
        '
        Me.Button_ExtOut3.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ExtOut3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ExtOut3.Enabled = False
        Me.Button_ExtOut3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ExtOut3.Location = New System.Drawing.Point(209, 56)
        Me.Button_ExtOut3.Name = "Button_ExtOut3"
        Me.Button_ExtOut3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ExtOut3.Size = New System.Drawing.Size(34, 20)
        Me.Button_ExtOut3.TabIndex = 57
        Me.Button_ExtOut3.UseVisualStyleBackColor = False
        '
        'Label_ExtOut1
        '
        Me.Label_ExtOut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtOut1.Location = New System.Drawing.Point(109, 84)
        Me.Label_ExtOut1.Name = "Label_ExtOut1"
        Me.Label_ExtOut1.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtOut1.TabIndex = 56
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(107, 41)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(47, 12)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "OUT01"
        '
        'Button_ExtOut1
        '
        Me.Button_ExtOut1.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ExtOut1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ExtOut1.Enabled = False
        Me.Button_ExtOut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ExtOut1.Location = New System.Drawing.Point(108, 56)
        Me.Button_ExtOut1.Name = "Button_ExtOut1"
        Me.Button_ExtOut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ExtOut1.Size = New System.Drawing.Size(34, 20)
        Me.Button_ExtOut1.TabIndex = 54
        Me.Button_ExtOut1.UseVisualStyleBackColor = False
        '
        'Label_ExtOut2
        '
        Me.Label_ExtOut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtOut2.Location = New System.Drawing.Point(160, 84)
        Me.Label_ExtOut2.Name = "Label_ExtOut2"
        Me.Label_ExtOut2.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtOut2.TabIndex = 53
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(158, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(47, 12)
        Me.Label10.TabIndex = 52
        Me.Label10.Text = "OUT02"
        '
        'Button_ExtOut2
        '
        Me.Button_ExtOut2.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ExtOut2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ExtOut2.Enabled = False
        Me.Button_ExtOut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ExtOut2.Location = New System.Drawing.Point(159, 56)
        Me.Button_ExtOut2.Name = "Button_ExtOut2"
        Me.Button_ExtOut2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ExtOut2.Size = New System.Drawing.Size(34, 20)
        Me.Button_ExtOut2.TabIndex = 51
        Me.Button_ExtOut2.UseVisualStyleBackColor = False
        '
        'Label_ExtOut0
        '
        Me.Label_ExtOut0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ExtOut0.Location = New System.Drawing.Point(60, 84)
        Me.Label_ExtOut0.Name = "Label_ExtOut0"
        Me.Label_ExtOut0.Size = New System.Drawing.Size(33, 19)
        Me.Label_ExtOut0.TabIndex = 50
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(58, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(47, 12)
        Me.Label11.TabIndex = 49
        Me.Label11.Text = "OUT00"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 58)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(47, 12)
        Me.Label12.TabIndex = 48
        Me.Label12.Text = "Output"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(47, 16)
        Me.Label13.TabIndex = 47
        Me.Label13.Text = "Input"
        '
        'Button_ExtOut0
        '
        Me.Button_ExtOut0.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ExtOut0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ExtOut0.Enabled = False
        Me.Button_ExtOut0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ExtOut0.Location = New System.Drawing.Point(59, 56)
        Me.Button_ExtOut0.Name = "Button_ExtOut0"
        Me.Button_ExtOut0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ExtOut0.Size = New System.Drawing.Size(34, 20)
        Me.Button_ExtOut0.TabIndex = 35
        Me.Button_ExtOut0.UseVisualStyleBackColor = False
        '
        'Button_CloseExtIO
        '
        Me.Button_CloseExtIO.BackColor = System.Drawing.SystemColors.Control
        Me.Button_CloseExtIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_CloseExtIO.Enabled = False
        Me.Button_CloseExtIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_CloseExtIO.Location = New System.Drawing.Point(261, 58)
        Me.Button_CloseExtIO.Name = "Button_CloseExtIO"
        Me.Button_CloseExtIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_CloseExtIO.Size = New System.Drawing.Size(102, 25)
        Me.Button_CloseExtIO.TabIndex = 34
        Me.Button_CloseExtIO.Text = "Close Extend IO"
        Me.Button_CloseExtIO.UseVisualStyleBackColor = False
        '
        'Button_OpenExtIO
        '
        Me.Button_OpenExtIO.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OpenExtIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_OpenExtIO.Enabled = False
        Me.Button_OpenExtIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OpenExtIO.Location = New System.Drawing.Point(261, 25)
        Me.Button_OpenExtIO.Name = "Button_OpenExtIO"
        Me.Button_OpenExtIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_OpenExtIO.Size = New System.Drawing.Size(102, 25)
        Me.Button_OpenExtIO.TabIndex = 33
        Me.Button_OpenExtIO.Text = "Open Extend IO"
        Me.Button_OpenExtIO.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button_ReadSlaveIn0)
        Me.GroupBox3.Controls.Add(Me.Label_Message_SlaveIO)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveIn3)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveIn1)
        Me.GroupBox3.Controls.Add(Me.Label20)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveIn2)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveIn0)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveOut3)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Button_SlaveOut3)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveOut1)
        Me.GroupBox3.Controls.Add(Me.Label32)
        Me.GroupBox3.Controls.Add(Me.Button_SlaveOut1)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveOut2)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me.Button_SlaveOut2)
        Me.GroupBox3.Controls.Add(Me.Label_SlaveOut0)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Button_SlaveOut0)
        Me.GroupBox3.Controls.Add(Me.Button_CloseSlaveIO)
        Me.GroupBox3.Controls.Add(Me.Button_OpenSlaveIO)
        Me.GroupBox3.Location = New System.Drawing.Point(428, 282)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(375, 232)
        Me.GroupBox3.TabIndex = 26
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Slave Address No.2"
        '
        'Button_ReadSlaveIn0
        '
        Me.Button_ReadSlaveIn0.BackColor = System.Drawing.SystemColors.Control
        Me.Button_ReadSlaveIn0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_ReadSlaveIn0.Enabled = False
        Me.Button_ReadSlaveIn0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_ReadSlaveIn0.Location = New System.Drawing.Point(6, 136)
        Me.Button_ReadSlaveIn0.Name = "Button_ReadSlaveIn0"
        Me.Button_ReadSlaveIn0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_ReadSlaveIn0.Size = New System.Drawing.Size(47, 25)
        Me.Button_ReadSlaveIn0.TabIndex = 69
        Me.Button_ReadSlaveIn0.Text = "Read"
        Me.Button_ReadSlaveIn0.UseVisualStyleBackColor = False
        '
        'Label_Message_SlaveIO
        '
        Me.Label_Message_SlaveIO.BackColor = System.Drawing.SystemColors.Control
        Me.Label_Message_SlaveIO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Message_SlaveIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label_Message_SlaveIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label_Message_SlaveIO.Location = New System.Drawing.Point(10, 181)
        Me.Label_Message_SlaveIO.Name = "Label_Message_SlaveIO"
        Me.Label_Message_SlaveIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label_Message_SlaveIO.Size = New System.Drawing.Size(344, 44)
        Me.Label_Message_SlaveIO.TabIndex = 68
        Me.Label_Message_SlaveIO.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_SlaveIn3
        '
        Me.Label_SlaveIn3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveIn3.Location = New System.Drawing.Point(210, 136)
        Me.Label_SlaveIn3.Name = "Label_SlaveIn3"
        Me.Label_SlaveIn3.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveIn3.TabIndex = 67
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(208, 114)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(47, 12)
        Me.Label16.TabIndex = 66
        Me.Label16.Text = "IN03"
        '
        'Label_SlaveIn1
        '
        Me.Label_SlaveIn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveIn1.Location = New System.Drawing.Point(109, 136)
        Me.Label_SlaveIn1.Name = "Label_SlaveIn1"
        Me.Label_SlaveIn1.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveIn1.TabIndex = 65
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(107, 114)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(47, 12)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "IN01"
        '
        'Label_SlaveIn2
        '
        Me.Label_SlaveIn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveIn2.Location = New System.Drawing.Point(160, 136)
        Me.Label_SlaveIn2.Name = "Label_SlaveIn2"
        Me.Label_SlaveIn2.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveIn2.TabIndex = 63
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(158, 114)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(47, 12)
        Me.Label24.TabIndex = 62
        Me.Label24.Text = "IN02"
        '
        'Label_SlaveIn0
        '
        Me.Label_SlaveIn0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveIn0.Location = New System.Drawing.Point(60, 136)
        Me.Label_SlaveIn0.Name = "Label_SlaveIn0"
        Me.Label_SlaveIn0.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveIn0.TabIndex = 61
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(58, 114)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(47, 12)
        Me.Label28.TabIndex = 60
        Me.Label28.Text = "IN00"
        '
        'Label_SlaveOut3
        '
        Me.Label_SlaveOut3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveOut3.Location = New System.Drawing.Point(210, 84)
        Me.Label_SlaveOut3.Name = "Label_SlaveOut3"
        Me.Label_SlaveOut3.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveOut3.TabIndex = 59
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(208, 41)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(47, 12)
        Me.Label30.TabIndex = 58
        Me.Label30.Text = "OUT03"
        '
        'Button_SlaveOut3
        '
        Me.Button_SlaveOut3.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SlaveOut3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_SlaveOut3.Enabled = False
        Me.Button_SlaveOut3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SlaveOut3.Location = New System.Drawing.Point(209, 56)
        Me.Button_SlaveOut3.Name = "Button_SlaveOut3"
        Me.Button_SlaveOut3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_SlaveOut3.Size = New System.Drawing.Size(34, 20)
        Me.Button_SlaveOut3.TabIndex = 57
        Me.Button_SlaveOut3.UseVisualStyleBackColor = False
        '
        'Label_SlaveOut1
        '
        Me.Label_SlaveOut1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveOut1.Location = New System.Drawing.Point(109, 84)
        Me.Label_SlaveOut1.Name = "Label_SlaveOut1"
        Me.Label_SlaveOut1.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveOut1.TabIndex = 56
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(107, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(47, 12)
        Me.Label32.TabIndex = 55
        Me.Label32.Text = "OUT01"
        '
        'Button_SlaveOut1
        '
        Me.Button_SlaveOut1.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SlaveOut1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_SlaveOut1.Enabled = False
        Me.Button_SlaveOut1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SlaveOut1.Location = New System.Drawing.Point(108, 56)
        Me.Button_SlaveOut1.Name = "Button_SlaveOut1"
        Me.Button_SlaveOut1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_SlaveOut1.Size = New System.Drawing.Size(34, 20)
        Me.Button_SlaveOut1.TabIndex = 54
        Me.Button_SlaveOut1.UseVisualStyleBackColor = False
        '
        'Label_SlaveOut2
        '
        Me.Label_SlaveOut2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveOut2.Location = New System.Drawing.Point(160, 84)
        Me.Label_SlaveOut2.Name = "Label_SlaveOut2"
        Me.Label_SlaveOut2.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveOut2.TabIndex = 53
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(158, 41)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(47, 12)
        Me.Label34.TabIndex = 52
        Me.Label34.Text = "OUT02"
        '
        'Button_SlaveOut2
        '
        Me.Button_SlaveOut2.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SlaveOut2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_SlaveOut2.Enabled = False
        Me.Button_SlaveOut2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SlaveOut2.Location = New System.Drawing.Point(159, 56)
        Me.Button_SlaveOut2.Name = "Button_SlaveOut2"
        Me.Button_SlaveOut2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_SlaveOut2.Size = New System.Drawing.Size(34, 20)
        Me.Button_SlaveOut2.TabIndex = 51
        Me.Button_SlaveOut2.UseVisualStyleBackColor = False
        '
        'Label_SlaveOut0
        '
        Me.Label_SlaveOut0.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_SlaveOut0.Location = New System.Drawing.Point(60, 84)
        Me.Label_SlaveOut0.Name = "Label_SlaveOut0"
        Me.Label_SlaveOut0.Size = New System.Drawing.Size(33, 19)
        Me.Label_SlaveOut0.TabIndex = 50
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(58, 41)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(47, 12)
        Me.Label36.TabIndex = 49
        Me.Label36.Text = "OUT00"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(6, 58)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(47, 12)
        Me.Label37.TabIndex = 48
        Me.Label37.Text = "Output"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(6, 110)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(47, 16)
        Me.Label38.TabIndex = 47
        Me.Label38.Text = "Input"
        '
        'Button_SlaveOut0
        '
        Me.Button_SlaveOut0.BackColor = System.Drawing.SystemColors.Control
        Me.Button_SlaveOut0.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_SlaveOut0.Enabled = False
        Me.Button_SlaveOut0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_SlaveOut0.Location = New System.Drawing.Point(59, 56)
        Me.Button_SlaveOut0.Name = "Button_SlaveOut0"
        Me.Button_SlaveOut0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_SlaveOut0.Size = New System.Drawing.Size(34, 20)
        Me.Button_SlaveOut0.TabIndex = 35
        Me.Button_SlaveOut0.UseVisualStyleBackColor = False
        '
        'Button_CloseSlaveIO
        '
        Me.Button_CloseSlaveIO.BackColor = System.Drawing.SystemColors.Control
        Me.Button_CloseSlaveIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_CloseSlaveIO.Enabled = False
        Me.Button_CloseSlaveIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_CloseSlaveIO.Location = New System.Drawing.Point(261, 58)
        Me.Button_CloseSlaveIO.Name = "Button_CloseSlaveIO"
        Me.Button_CloseSlaveIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_CloseSlaveIO.Size = New System.Drawing.Size(102, 25)
        Me.Button_CloseSlaveIO.TabIndex = 34
        Me.Button_CloseSlaveIO.Text = "Close Slave IO"
        Me.Button_CloseSlaveIO.UseVisualStyleBackColor = False
        '
        'Button_OpenSlaveIO
        '
        Me.Button_OpenSlaveIO.BackColor = System.Drawing.SystemColors.Control
        Me.Button_OpenSlaveIO.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_OpenSlaveIO.Enabled = False
        Me.Button_OpenSlaveIO.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_OpenSlaveIO.Location = New System.Drawing.Point(261, 25)
        Me.Button_OpenSlaveIO.Name = "Button_OpenSlaveIO"
        Me.Button_OpenSlaveIO.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button_OpenSlaveIO.Size = New System.Drawing.Size(102, 25)
        Me.Button_OpenSlaveIO.TabIndex = 33
        Me.Button_OpenSlaveIO.Text = "Open Slave IO"
        Me.Button_OpenSlaveIO.UseVisualStyleBackColor = False
        '
        'Smp
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 12)
        Me.ClientSize = New System.Drawing.Size(811, 515)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_Env)
        Me.Controls.Add(Me.Button_End)
        Me.Name = "Smp"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DALVORIX-35 Sample Program"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
