Option Strict Off
Option Explicit On

Partial Friend Class Smp
    Inherits System.Windows.Forms.Form

	'========================================================================
	'Purpose   :Click event of the output command button in external unit
	'           Write err message in Label_Message_ExtIO
	'========================================================================
	Private Sub Command_ExtOut1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ExtOut1.Click
		
		' It_Data holds the port value first, then the AND/OR operand, then the read-back value.
		' Each call overwrites it.
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_ExtIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' Str adds a leading space for values that are not negative, so codes appear as "= 5"
			' and negatives as "=-5".
			Exit Sub
			
		End If
		
		' Check Bit 1 data
		If (It_Data And &H2) Then
			
			' Execute MC07_And() function
			It_Data = &HFFFDS
			
			' The mask has every bit set except bit 1, so AND clears bit 1 and keeps the rest. For
			' example, &H000B AND &HFFFD gives &H0009. As a signed Short the mask is -3; only the
			' bit pattern matters.
			If AL2A.MC07_BPortAndOut(hOutPort1, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_ExtIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H2S
			
			' OR with &H2 sets only bit 1, so &H0009 becomes &H000B and the other outputs keep
			' their state.
			If AL2A.MC07_BPortOrOut(hOutPort1, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_ExtIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' If this returns False, the handler stops before the read-back. The write above has
		' already gone out, but Label_ExtOut1 keeps its old text.
		If CheckExtUnitStatus(hUnit) = False Then Exit Sub
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H2 Then
			' The label shows the state read back from the port after the write, not the state
			' that was asked for.
			Label_ExtOut1.Text = "ON"
		Else
			Label_ExtOut1.Text = "OFF"
		End If
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the output command button in external unit
	'           Write err message in Label_Message_ExtIO
	'========================================================================
	Private Sub Command_ExtOut2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ExtOut2.Click
		
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_ExtIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' On a failed first read no write is made, so the port and Label_ExtOut2 are
			' unchanged.
			Exit Sub
			
		End If
		
		' Check Bit 2 data
		If (It_Data And &H4) Then
			
			' Execute MC07_And() function
			It_Data = &HFFFBS
			
			' The mask clears only bit 2, so &H000F AND &HFFFB gives &H000B.
			If AL2A.MC07_BPortAndOut(hOutPort1, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_ExtIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H4S
			
			If AL2A.MC07_BPortOrOut(hOutPort1, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_ExtIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' A False result here ends the handler without a read-back, so Label_ExtOut2 may not match
		' the port.
		If CheckExtUnitStatus(hUnit) = False Then Exit Sub
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H4S Then
			Label_ExtOut2.Text = "ON"
		Else
			Label_ExtOut2.Text = "OFF"
		End If
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the output command button in external unit
	'           Write err message in Label_Message_ExtIO
	'========================================================================
	Private Sub Command_ExtOut3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ExtOut3.Click
		
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_ExtIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' On a failed first read no write is made, so the port and Label_ExtOut3 are
			' unchanged.
			Exit Sub
			
		End If
		
		' Check Bit 3 data
		If (It_Data And &H8) Then
			
			' Execute MC07_And() function
			It_Data = &HFFF7S
			
			' The mask clears only bit 3, so &H000F AND &HFFF7 gives &H0007.
			If AL2A.MC07_BPortAndOut(hOutPort1, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_ExtIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H8S
			
			If AL2A.MC07_BPortOrOut(hOutPort1, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_ExtIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' A False result here ends the handler without a read-back, so Label_ExtOut3 may not match
		' the port.
		If CheckExtUnitStatus(hUnit) = False Then Exit Sub
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H8S Then
			Label_ExtOut3.Text = "ON"
		Else
			Label_ExtOut3.Text = "OFF"
		End If
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the read input data command button in external unit
	'           Write err message in Label_Message_ExtIO
	'========================================================================
	Private Sub Command_ReadExtIn0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ReadExtIn0.Click
		
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_ExtIO.Text = ""
		
		' The status check comes before the read. On False, all four input labels keep their
		' previous text.
		If CheckExtUnitStatus(hUnit) = False Then Exit Sub
		
		' Read I/O data from intput port
		If AL2A.MC07_BPortIn(hInPort1, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current intput port state
		If It_Data And &H1S Then
			' Bits 0 to 3 each drive one label, and higher bits are ignored. For example, a read
			' of &H0005 shows In0 and In2 ON and In1 and In3 OFF.
			Label_ExtIn0.Text = "ON"
		Else
			Label_ExtIn0.Text = "OFF"
		End If
		
		If It_Data And &H2S Then
			Label_ExtIn1.Text = "ON"
		Else
			Label_ExtIn1.Text = "OFF"
		End If
		
		If It_Data And &H4S Then
			Label_ExtIn2.Text = "ON"
		Else
			Label_ExtIn2.Text = "OFF"
		End If
		
		If It_Data And &H8S Then
			Label_ExtIn3.Text = "ON"
		Else
			Label_ExtIn3.Text = "OFF"
		End If
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the open button of slave unit ports
	'           Write err message in Label_Message_SlaveIO
	'========================================================================
	Private Sub Button_OpenSlaveIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OpenSlaveIO.Click
		
		Dim It_Data As Short
		Dim st_SlaveInfo As AL2A.MC07_S_SLAVE_INFO
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		st_SlaveInfo = New AL2A.MC07_S_SLAVE_INFO
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		Label_Message_SlaveIO.Text = ""
		
		' Read unit information from controller unit slave address No.1
		If AL2A.MC07_ReadSlaveInfo(AL2A.MC07_AL2PCI_BOARD_0, st_SlaveInfo, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_ReadUnitInfo() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Button_Env.Enabled = True
			Exit Sub
			
		End If
		
		' A SlaveType(1) of &HFF is treated as no unit present. The handler stops before any port
		' is opened, so no handle needs closing.
		If st_SlaveInfo.SlaveType(1) = &HFFS Then
			' Not exist controller unit
			Label_Message_SlaveIO.Text = "NO CONTROLLER UNIT SLAVE ADDRESS No.2" & System.Environment.NewLine & ":Please Check AL2 connection"
			Button_Env.Enabled = True
			Exit Sub
			
		End If
		
		' Open input port in controller unit slave address No.2
		If AL2A.MC07_BPortOpen(&H4020S, AL2A.MC07_GP0_IN, hInPort2, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortOpen() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Button_Env.Enabled = True
			Exit Sub
			
		End If
		
		' Open output port in controller unit slave address No.2
		If AL2A.MC07_BPortOpen(&H4020S, AL2A.MC07_GP0_OUT, hOutPort2, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortOpen() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' After the output port fails to open, only the input port is open, so only it is
			' closed. The error text was built before this call, so reusing st_Result for the
			' close does not change the message shown. The close result is not checked.
			AL2A.MC07_BPortClose(hInPort2, st_Result)
			Button_Env.Enabled = True
			Exit Sub
			
		End If
		
		' Read I/O data from output port in slave unit slave address No.2
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' Both ports are open at this point, so both are closed. The label already holds the
			' read error, which the close calls leave as it is.
			AL2A.MC07_BPortClose(hInPort2, st_Result)
			AL2A.MC07_BPortClose(hOutPort2, st_Result)
			Button_Env.Enabled = True
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H1S Then
			' Bits 0 to 3 of the output port each drive one label. For example, &H0003 shows Out0
			' and Out1 ON and Out2 and Out3 OFF.
			Label_SlaveOut0.Text = "ON"
		Else
			Label_SlaveOut0.Text = "OFF"
		End If
		
		If It_Data And &H2S Then
			Label_SlaveOut1.Text = "ON"
		Else
			Label_SlaveOut1.Text = "OFF"
		End If
		
		If It_Data And &H4S Then
			Label_SlaveOut2.Text = "ON"
		Else
			Label_SlaveOut2.Text = "OFF"
		End If
		
		If It_Data And &H8S Then
			Label_SlaveOut3.Text = "ON"
		Else
			Label_SlaveOut3.Text = "OFF"
		End If
		
		' PerformClick raises Click only when the button is enabled, so it has to be enabled
		' first. The click runs that button's handler at once, before the other buttons below are
		' enabled.
		Button_ReadSlaveIn0.Enabled = True
		Button_ReadSlaveIn0.PerformClick()
		
		' Buttons switch to the open-state layout only after every open and read above has
		' succeeded. Each failure path instead re-enables Button_Env and leaves Button_OpenSlaveIO
		' usable for another try.
		Button_OpenSlaveIO.Enabled = False
		Button_CloseSlaveIO.Enabled = True
		Button_SlaveOut0.Enabled = True
		Button_SlaveOut1.Enabled = True
		Button_SlaveOut2.Enabled = True
		Button_SlaveOut3.Enabled = True
	End Sub
	
	
	'========================================================================
	'Purpose   :Click event of the close button of output port
	'           Write err message in Label_Message_SlaveIO
	'========================================================================
	Private Sub Button_CloseSlaveIO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CloseSlaveIO.Click
		
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Close input port of slave unit
		If AL2A.MC07_BPortClose(hInPort2, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortClose() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' If the input port fails to close, the output port close is not attempted, and the
			' buttons stay in the open-state layout.
			Exit Sub
			
		End If
		
		' Close output port of slave unit
		If AL2A.MC07_BPortClose(hOutPort2, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortClose() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' The input port is already closed here, but the buttons still show the open-state
			' layout.
			Exit Sub
		End If
		
		' The labels are set to an empty string rather than OFF, because no state is known once
		' the ports are closed.
		Label_Message_SlaveIO.Text = ""
		Label_SlaveOut0.Text = ""
		Label_SlaveOut1.Text = ""
		Label_SlaveOut2.Text = ""
		Label_SlaveOut3.Text = ""
		Label_SlaveIn0.Text = ""
		Label_SlaveIn1.Text = ""
		Label_SlaveIn2.Text = ""
		Label_SlaveIn3.Text = ""
		' Button_Env is enabled again only once both ports have closed.
		Button_Env.Enabled = True
		Button_OpenSlaveIO.Enabled = True
		Button_CloseSlaveIO.Enabled = False
		Button_ReadSlaveIn0.Enabled = False
		Button_SlaveOut0.Enabled = False
		Button_SlaveOut1.Enabled = False
		Button_SlaveOut2.Enabled = False
		Button_SlaveOut3.Enabled = False
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the output command button in slave unit
	'           Write err message in Label_Message_SlaveIO
	'========================================================================
	Private Sub Button_SlaveOut0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SlaveOut0.Click
		
		' The slave output handlers call no unit status check. They rely on hOutPort2, and these
		' buttons are enabled only after Button_OpenSlaveIO_Click has opened it.
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_SlaveIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			' On a failed first read no write is made, so the port and Label_SlaveOut0 are
			' unchanged.
			Exit Sub
			
		End If
		
		' Check Bit 0 data
		If (It_Data And &H1) Then
			
			' Execute MC07_And() function
			It_Data = &HFFFES
			
			' The mask clears only bit 0, so &H000F AND &HFFFE gives &H000E.
			If AL2A.MC07_BPortAndOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H1S
			
			' OR with &H1 sets only bit 0 and leaves bits 1 to 3 as they were.
			If AL2A.MC07_BPortOrOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H1S Then
			' The label reflects the read-back value, so it shows what the port reports after the
			' write.
			Label_SlaveOut0.Text = "ON"
		Else
			Label_SlaveOut0.Text = "OFF"
		End If
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the output command button in slave unit
	'           Write err message in Label_Message_SlaveIO
	'========================================================================
	Private Sub Button_SlaveOut1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SlaveOut1.Click
		
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_SlaveIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		' Check Bit 1 data
		If (It_Data And &H2) Then
			
			' Execute MC07_And() function
			It_Data = &HFFFDS
			
			' The mask clears only bit 1 of the slave output port.
			If AL2A.MC07_BPortAndOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H2S
			
			If AL2A.MC07_BPortOrOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H2S Then
			Label_SlaveOut1.Text = "ON"
		Else
			Label_SlaveOut1.Text = "OFF"
		End If
	End Sub
	'========================================================================
	'Purpose   :Click event of the output command button in slave unit
	'           Write err message in Label_Message_SlaveIO
	'========================================================================
	Private Sub Button_SlaveOut2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SlaveOut2.Click
		
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_SlaveIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		' Check Bit 2 data
		If (It_Data And &H4) Then
			
			' Execute MC07_And() function
			It_Data = &HFFFBS
			
			' The mask clears only bit 2 of the slave output port.
			If AL2A.MC07_BPortAndOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H4S
			
			If AL2A.MC07_BPortOrOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H4S Then
			Label_SlaveOut2.Text = "ON"
		Else
			Label_SlaveOut2.Text = "OFF"
		End If
	End Sub
	
	'========================================================================
	'Purpose   :Click event of the output command button in slave unit
	'           Write err message in Label_Message_SlaveIO
	'========================================================================
	Private Sub Button_SlaveOut3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SlaveOut3.Click
		
		Dim It_Data As Short
		Dim st_Result As AL2A.MC07_S_RESULT
		
		st_Result = New AL2A.MC07_S_RESULT
		
		' Initialize output structure
		Call st_Result.Initialize()
		
		' Clear the err message of output Label
		Label_Message_SlaveIO.Text = ""
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		' Check Bit 3 data
		If (It_Data And &H8) Then
			
			' Execute MC07_And() function
			It_Data = &HFFF7S
			
			' The mask clears only bit 3 of the slave output port.
			If AL2A.MC07_BPortAndOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
			
		Else
			
			' Execute MC07_Or() function
			It_Data = &H8S
			
			If AL2A.MC07_BPortOrOut(hOutPort2, It_Data, st_Result) = False Then
				
				' Error processing
				Label_Message_SlaveIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
				System.Environment.NewLine & _
				": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
				Exit Sub
				
			End If
		End If
		
		' Read I/O data from output port
		If AL2A.MC07_BPortIn(hOutPort2, It_Data, st_Result) = False Then
			
			' Error processing
			Label_Message_SlaveIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(st_Result.MC07_Result(1)) & _
			System.Environment.NewLine & _
			": MC07_Result(2)=" & Str(st_Result.MC07_Result(2))
			Exit Sub
			
		End If
		
		'Display the current output port state
		If It_Data And &H8S Then
			Label_SlaveOut3.Text = "ON"
		Else
			Label_SlaveOut3.Text = "OFF"
		End If
	End Sub
End Class
