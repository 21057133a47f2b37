Option Strict Off
Option Explicit On

Partial Friend Class Smp
	Inherits System.Windows.Forms.Form

	Public Shared Property DefInstance() As Smp
		Get
			' Rebuilds the form when it was never created or has been closed and disposed, so
			' callers always get a usable instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New Smp()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As Smp)
			m_vb6FormDefInstance = Value
		End Set
	End Property

	''' <summary>
	''' FastStop and SlowStop are not disabled here, so they stay clickable while ReadyWait pumps
	''' messages; from this panel they are the only way to end a scan before a limit.
	''' </summary>
	Private Sub ButtonDisable()
		'Disable the executable buttons.
		Button_Close.Enabled = False
		Button_End.Enabled = False
		Button_Reset.Enabled = False
		Button_DataSet.Enabled = False
		Button_Ccw_Scan.Enabled = False
		Button_Cw_Scan.Enabled = False
		Button_Org.Enabled = False
		Button_Rtn.Enabled = False
		Button_Ccw_Index.Enabled = False
		Button_Cw_Index.Enabled = False
		Button_Demo.Enabled = False
		Button_ClrError.Enabled = False
	End Sub

	Private Sub ButtonEnable()
		'Enable the executable buttons.
		Button_Close.Enabled = True
		' Button_End stays off while the device is open, matching the state Open leaves; End is
		' enabled only by a successful setup or Close.
		Button_End.Enabled = False
		Button_Reset.Enabled = True
		Button_DataSet.Enabled = True
		Button_Ccw_Scan.Enabled = True
		Button_Cw_Scan.Enabled = True
		Button_Org.Enabled = True
		Button_Rtn.Enabled = True
		Button_Ccw_Index.Enabled = True
		Button_Cw_Index.Enabled = True
		Button_Demo.Enabled = True
		Button_ClrError.Enabled = True
	End Sub

	Private Sub StopCodeDisplay(ByVal StopCode As Byte)
		'Display the stop code.
		Select Case StopCode
			Case 1
				Label_Message.Text = "FSSTOP was input."
			Case 2
				Label_Message.Text = "SLSTOP was input."
			Case 3
				Label_Message.Text = "LIMIT was input."
			Case 4
				Label_Message.Text = "SENSOR ERROR was detected." & vbNewLine & "Please Click 'Clear Error'."
			Case 5
				Label_Message.Text = "ERROR PULSE ERROR was detected." & vbNewLine & "Please Click 'Clear Error'."
			Case 6
				Label_Message.Text = "ADDRESS ERROR was detected." & vbNewLine & "Please Click 'Clear Error'."
			' Code 7 is set only when a status read in ReadyWait fails; this empty case keeps that
			' failure message on the label instead of replacing it with "Drive ended.". Code 0
			' falls through to Case Else.
			Case 7
			Case Else
				Label_Message.Text = "Drive ended."
		End Select
	End Sub

	''' <summary>
	''' Returns True only when both reads succeed and the ERROR bit (&amp;H10) is clear. Every other
	''' path leaves the default False, so callers return before starting a drive.
	''' </summary>
	Private Function CheckStatus1(ByVal hDevice As Integer) As Boolean
		'Check the STATUS1 of the specified axis.
		Dim Status1 As Short
		Dim MC07_S_RESULT As MC07_S_RESULT
		Dim ECDR_Value As Short
		Dim ECDR_Status As Integer

		MC07_S_RESULT.Initialize()

		'Wait till it becomes the normal status by the execution of MC07_BWaitDriveCommand().
		If MC07_BWaitDriveCommand(hDevice, 1000, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BWaitDriveCommand() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Function
		End If

		'Read STATUS1.
		If MC07_BRStatus1(hDevice, Status1, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BRStatus1() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Function
		End If

		'Check ERROR bit of STATUS1 register.
		If (Status1 And &H10S) Then
			'Read ECDR register and display the result.
			ECDR_Value = &HD1S
			'Display the error status.
			If MC07_LWRDrive(hDevice, ECDR_Value, 0, ECDR_Status, MC07_S_RESULT) = False Then
				'If a function ended abnormally, display an error message.
				Label_Message.Text = "It failed in MC07_LWRDrive(H'" & Hex(ECDR_Value) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & vbNewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
				Exit Function
			Else
				' Keeps only the low 16 bits for display; for example &H00030010 shows as H'10.
				ECDR_Status = ECDR_Status And &HFFFF
				Label_Message.Text = "STATUS1 ERROR = 1 : ERROR STATUS = H'" & Hex(ECDR_Status) & Environment.NewLine & "Plese click 'Clrear Error'"
			End If
		Else
			CheckStatus1 = True
		End If
	End Function

	Private Sub ReadyWait(ByVal hDevice As Integer, ByRef StopCode As Byte, ByVal OriginDriveFlag As Boolean)
		'Waiting for the execution of the command to be finished.
		Dim Status1 As Short
		Dim MC07_S_RESULT As MC07_S_RESULT

		MC07_S_RESULT.Initialize()
		Do
			' DoEvents lets the stop buttons' clicks run during the wait and keeps the window and
			' position label repainting. There is no timeout: the loop ends only when bit 0 of
			' STATUS1 clears or a status read fails.
			System.Windows.Forms.Application.DoEvents()
			NowAddressDisplay(hDevice)

			'Check if the drive ended.
			If MC07_BRStatus1(hDevice, Status1, MC07_S_RESULT) = False Then
				'If a function ended abnormally, display an error message.
				Label_Message.Text = "It failed in MC07_BRStatus1() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
				' 7 tells StopCodeDisplay to leave this failure message in place.
				StopCode = 7
				Exit Sub
			End If

		Loop While (Status1 And &H1S) <> 0S

		' Reads the position once more after the drive ends, because the last reading inside the
		' loop was taken while the axis was still moving.
		NowAddressDisplay(hDevice)
		If OriginDriveFlag Then
			'Check if the drive ended because of the break output.
			If MC07_ReadOrgStatus(hDevice, Status1, MC07_S_RESULT) = False Then
				'If a function ended abnormally, display an error message.
				Label_Message.Text = "It failed in MC07_ReadOrgStatus() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
				StopCode = 7
				Exit Sub
			Else
				' Bits are tested in priority order, so when several are set the first match wins
				' and an address error outranks every other reason. &H8000S is the sign bit
				' (-32768). The nonzero And result becomes a Boolean implicitly, which Option
				' Strict Off allows.
				If (Status1 And &H8000S) Then ''Address error STATUS bit
					StopCode = 6
				ElseIf (Status1 And &H4000S) Then
					StopCode = 5
				ElseIf (Status1 And &H2000S) Then
					StopCode = 4
				ElseIf (Status1 And &H20S) Then
					StopCode = 3
				ElseIf (Status1 And &H40S) Then
					StopCode = 2
				ElseIf (Status1 And &H80S) Then
					StopCode = 1
				Else
					StopCode = 0
				End If
			End If
		Else
			'Check if the drive ended with the break input.
			If (Status1 And &H20S) Then
				StopCode = 3
			ElseIf (Status1 And &H40S) Then
				StopCode = 2
			ElseIf (Status1 And &H80S) Then
				StopCode = 1
			Else
				StopCode = 0
			End If
		End If
	End Sub

	Private Sub NowAddressDisplay(ByVal hDevice As Integer)
		'Display the current address.
		Dim Addr As Short
		Dim Data As Integer
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()

		'Set the value of the ADRDR register to reading address.
		Addr = &HD8S
		'Read the ADRDR register.
		If MC07_LWRDrive(hDevice, Addr, 0S, Data, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_LWRDrive(H'" & Hex(Addr) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'If reading address had done, display the result.
			Label_NowAddress.Text = Data
		End If
	End Sub

	Private Sub Button_Env_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Env.Click
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Initialize DALVORIX-VB(S).
		If MC07_Environment(MC07_AL2PCI_BOARD_0, MC07_COMM_RATE_20, 3, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_Environment() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'If initialization had succeeded, set commands enable.
			Button_Env.Enabled = False
			Button_Open.Enabled = True
			Button_Close.Enabled = False
			Button_End.Enabled = True
			Button_Reset.Enabled = False
			Button_FastStop.Enabled = False
			Button_SlowStop.Enabled = False
			Button_DataSet.Enabled = False
			Button_Ccw_Scan.Enabled = False
			Button_Cw_Scan.Enabled = False
			Button_Org.Enabled = False
			Button_Rtn.Enabled = False
			Button_Ccw_Index.Enabled = False
			Button_Cw_Index.Enabled = False
			Button_Demo.Enabled = False
			Button_ClrError.Enabled = False
			Label_NowAddress.Text = "Please open the device."

			Label_Message_ExtIO.Text = "Please Open Extend IO."
			Button_OpenExtIO.Enabled = True
			Button_CloseExtIO.Enabled = False
			Button_ExtLatchClr.Enabled = False
			Button_ReadExtIn0.Enabled = False
			Button_ExtOut0.Enabled = False
			Button_ExtOut1.Enabled = False
			Button_ExtOut2.Enabled = False
			Button_ExtOut3.Enabled = False

			Label_Message_SlaveIO.Text = "Please Open Slave IO."
			Button_OpenSlaveIO.Enabled = True
			Button_CloseSlaveIO.Enabled = False
			Button_ReadSlaveIn0.Enabled = False
			Button_SlaveOut0.Enabled = False
			Button_SlaveOut1.Enabled = False
			Button_SlaveOut2.Enabled = False
			Button_SlaveOut3.Enabled = False
		End If

	End Sub

	Private Sub Command_Open_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Open.Click

		Dim MC07_S_SLAVE_INFO As MC07_S_SLAVE_INFO
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Read the unit information.
		If MC07_ReadSlaveInfo(MC07_AL2PCI_BOARD_0, MC07_S_SLAVE_INFO, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_ReadUnitInfo() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Button_Env.Enabled = True
			Exit Sub
		Else
			'If communication with slave controller unit had failed,Display an error message.
			If (MC07_S_SLAVE_INFO.SlaveType(0) = 255S) Then
				Label_Message.Text = "NO CONTROLLER UNIT SLAVE ADDRESS No.1" & Environment.NewLine & ":Please Check AL2 connection"
				Button_Env.Enabled = True
				Exit Sub
			End If
		End If

		'Open the device.
		If MC07_BOpen(&H4010S, MC07_X, hDev, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BOpen() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Button_Env.Enabled = True
			Exit Sub
		Else
			'If the device had been opened, set commands enable.
			Button_Open.Enabled = False
			Button_Close.Enabled = True
			Button_End.Enabled = False
			Button_Reset.Enabled = True
			Button_FastStop.Enabled = True
			Button_SlowStop.Enabled = True
			Button_DataSet.Enabled = True
			Button_Ccw_Scan.Enabled = True
			Button_Cw_Scan.Enabled = True
			Button_Org.Enabled = True
			Button_Rtn.Enabled = True
			Button_Ccw_Index.Enabled = True
			Button_Cw_Index.Enabled = True
			Button_Demo.Enabled = True
			Button_ClrError.Enabled = True

			'Display the address.
			NowAddressDisplay(hDev)
		End If

	End Sub

	Private Sub Command_Close_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Close.Click
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Close the device.
		If MC07_BClose(hDev, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BClose() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			' Setup is offered again even when the close fails.
			Button_Env.Enabled = True
			Exit Sub
		Else
			'If the device had been closed, set commands enable.
			Button_Env.Enabled = True
			Button_Open.Enabled = True
			Button_Close.Enabled = False
			Button_End.Enabled = True
			Button_Reset.Enabled = False
			Button_FastStop.Enabled = False
			Button_SlowStop.Enabled = False
			Button_DataSet.Enabled = False
			Button_Ccw_Scan.Enabled = False
			Button_Cw_Scan.Enabled = False
			Button_Org.Enabled = False
			Button_Rtn.Enabled = False
			Button_Ccw_Index.Enabled = False
			Button_Cw_Index.Enabled = False
			Button_Demo.Enabled = False
			Button_ClrError.Enabled = False
			Label_NowAddress.Text = "Please open the device."
		End If

	End Sub

	Private Sub Command_ClrError_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ClrError.Click
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()

		'Reset error.
		If MC07_ClrError(hDev, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_ClrError() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			' Replaces any message left by the failed drive, so the operator can see the clear
			' went through.
			Label_Message.Text = "MC07_ClrError() succeed"
		End If

	End Sub

	Private Sub Command_Ccw_Index_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Ccw_Index.Click
		Dim LoadAddress As Short
		Dim Data As Integer
		Dim StopCode As Byte
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Check STATUS1.
		If Not CheckStatus1(hDev) Then
			Exit Sub
		End If

		'Set the value of the PDR register to -3000.
		LoadAddress = &H14S
		' The sign of the value picks the direction: -3000 here moves Ccw, 3000 in the Cw handler
		' moves Cw. The write itself starts the move, so the status check has to come first.
		Data = -3000
		'Execute the inching feeding to Ccw direction.
		If MC07_LWDrive(hDev, LoadAddress, Data, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Disable the executable buttons.
			ButtonDisable()
			'Wait the execution of the command to be finished.
			ReadyWait(hDev, StopCode, False)
			'Display the stop code.
			StopCodeDisplay(StopCode)
			'Enable the executable buttons.
			ButtonEnable()
		End If

	End Sub

	Private Sub Command_Cw_Index_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cw_Index.Click
		Dim LoadAddress As Short
		Dim Data As Integer
		Dim StopCode As Byte
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Check STATUS1.
		If Not CheckStatus1(hDev) Then
			Exit Sub
		End If

		'Set the value of the PDR register to 3000.
		LoadAddress = &H14S
		Data = 3000
		If MC07_LWDrive(hDev, LoadAddress, Data, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Disable the executable buttons.
			ButtonDisable()
			'Wait the execution of the command to be finished.
			ReadyWait(hDev, StopCode, False)
			'Display the stop code.
			StopCodeDisplay(StopCode)
			'Enable the executable buttons.
			ButtonEnable()
		End If

	End Sub

	Private Sub Command_Ccw_Scan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Ccw_Scan.Click
		Dim DriveCommand As Short
		Dim StopCode As Byte
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Check STATUS1.
		If Not CheckStatus1(hDev) Then
			Exit Sub
		End If

		'Set the value of the Ccw-Scan command.
		DriveCommand = &H13S
		'Execute the Ccw-Scan command.
		If MC07_BWDriveCommand(hDev, DriveCommand, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BWDriveCommand(H'" & Hex(DriveCommand) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Disable the executable buttons.
			ButtonDisable()
			'Wait the execution of the command to be finished.
			ReadyWait(hDev, StopCode, False)
			'Display the stop code.
			StopCodeDisplay(StopCode)
			'Enable the executable buttons.
			ButtonEnable()
		End If

	End Sub

	Private Sub Command_Cw_Scan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Cw_Scan.Click
		Dim DriveCommand As Short
		Dim StopCode As Byte
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Check STATUS1.
		If Not CheckStatus1(hDev) Then
			Exit Sub
		End If

		'Set the value of the Cw-Scan command.
		DriveCommand = &H12S
		'Execute the Cw-Scan command.
		If MC07_BWDriveCommand(hDev, DriveCommand, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BWDriveCommand(H'" & Hex(DriveCommand) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			ButtonDisable()
			ReadyWait(hDev, StopCode, False)
			StopCodeDisplay(StopCode)
			ButtonEnable()
		End If

	End Sub

	Private Sub Command_Org_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Org.Click
		Dim StopCode As Byte
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Check STATUS1.
		If Not CheckStatus1(hDev) Then
			Exit Sub
		End If

		'Execute the returning operation to the original point.
		If MC07_Org(hDev, MC07_ORG3, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_Org() : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Disable the executable buttons.
			ButtonDisable()
			'Wait the execution of the command to be finished.
			ReadyWait(hDev, StopCode, True)
			'Display the stop code.
			StopCodeDisplay(StopCode)
			'Enable the executable buttons.
			ButtonEnable()
		End If

	End Sub

	Private Sub Command_Reset_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Reset.Click
		Dim LoadAddress As Short
		Dim Data As Integer
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Set the address of the COR to reset the current position.
		LoadAddress = &H80S
		Data = 0
		If MC07_LWDrive(hDev, LoadAddress, Data, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Display the address.
			NowAddressDisplay(hDev)
		End If

	End Sub

	Private Sub Command_Rtn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Rtn.Click
		Dim LoadAddress As Short
		Dim Data As Integer
		Dim StopCode As Byte
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()
		'Erase the message label.
		Label_Message.Text = ""

		'Check STATUS1.
		If Not CheckStatus1(hDev) Then
			Exit Sub
		End If

		'Set the value of the PDR register to 0.
		LoadAddress = &H15S
		Data = 0
		'Execute the returning operation at the low speed.
		If MC07_LWDrive(hDev, LoadAddress, Data, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Disable the executable buttons.
			ButtonDisable()
			'Wait the execution of the command to be finished.
			ReadyWait(hDev, StopCode, False)
			'Display the stop code.
			StopCodeDisplay(StopCode)
			'Enable the executable buttons.
			ButtonEnable()
		End If

	End Sub

	Private Sub Command_FastStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_FastStop.Click
		Dim DriveCommand As Short
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()

		'Set the value of the FSSTOP command.
		DriveCommand = &HFFS
		If MC07_BWDriveCommand(hDev, DriveCommand, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BWDriveCommand(H'" & Hex(DriveCommand) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
		End If

	End Sub

	Private Sub Command_SlowStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_SlowStop.Click
		Dim DriveCommand As Short
		Dim MC07_S_RESULT As MC07_S_RESULT
		MC07_S_RESULT.Initialize()

		'Set the value of the SLSTOP command.
		DriveCommand = &HFES
		If MC07_BWDriveCommand(hDev, DriveCommand, MC07_S_RESULT) = False Then
			'If a function ended abnormally, display an error message.
			Label_Message.Text = "It failed in MC07_BWDriveCommand(H'" & Hex(DriveCommand) & ") : MC07_Result(1)=" & Str(MC07_S_RESULT.MC07_Result(1)) & Environment.NewLine & ": MC07_Result(2)=" & Str(MC07_S_RESULT.MC07_Result(2))
			Exit Sub
		Else
			'Nothing happens.
		End If

	End Sub

End Class
