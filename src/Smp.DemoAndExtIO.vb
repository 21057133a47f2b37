' Handles the buttons of a form that drives one motion axis through the AL2A calls and runs a
' separate extension I/O unit. The demo and data-set handlers send a fixed chain of writes and
' waits to the device handle hDev. They check status before each step and stop at the first
' failure, putting the call name and both MC07_Result codes in Label_Message. The extension I/O
' handlers open the unit handle hUnit and the port handles, which are kept in shared fields so
' that later clicks and the close handler can use them. Closing the form releases every handle
' without checking results.
Option Strict Off
Option Explicit On
Partial Friend Class Smp
    Inherits System.Windows.Forms.Form

    ' The stop code that ReadyWait hands back for a normal end.
    Private Enum statusnum
        ''' <summary>
        ''' Zero is the only declared value, so the demo treats any other stop code as an abnormal
        ''' end.
        ''' </summary>
        MC07_STP_NORMAL = 0
    End Enum

    ''' <summary>
    ''' Runs a fixed demo: a home-position move, one register write, then four passes of a write
    ''' followed by a wait, then two more write-and-wait steps. A stop code other than
    ''' MC07_STP_NORMAL after any of the first five waits ends the run through StopCodeDisplay. The
    ''' last wait's code is shown whatever its value.
    ''' </summary>
    Private Sub Command_Demo_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_Demo.Click
        Dim LoadAddress As Short
        Dim Data As Integer
        Dim result As AL2A.MC07_S_RESULT
        ' The message after a failing call reads MC07_Result(1) and (2) straight from this one
        ' result, so the same instance is passed to every call in the handler.
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        Label_Message.Text = ""
        ButtonDisable()

        Dim StopCode As Byte
        Dim Loop_Index As Short

        ' From here on every Exit Sub is preceded by ButtonEnable, undoing the ButtonDisable
        ' above, so no exit path leaves the buttons disabled.
        If (CheckStatus1(hDev) = False) Then
            ButtonEnable()
            Exit Sub
        End If

        ' The home move is issued first, and it must end with a normal stop code before any
        ' register write is sent.
        If (AL2A.MC07_Org(hDev, AL2A.MC07_ORG3, result) = False) Then
            Label_Message.Text = "It failed in MC07_Org() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            ButtonEnable()
            Exit Sub
        End If

        'Close Drive waiting
        ReadyWait(hDev, StopCode, True)

        ' Only this first wait passes True as ReadyWait's third argument; the later waits all pass
        ' False.
        If (StopCode <> statusnum.MC07_STP_NORMAL) Then
            StopCodeDisplay(StopCode)
            ButtonEnable()
            Exit Sub

        End If

        'Driver setting[F0]
        'CW Low Limit
        LoadAddress = 128
        ' LoadAddress is the first LWDrive argument and is shown in hex in the error text. For
        ' example, 128 shows as H'80.
        Data = 0
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            ButtonEnable()
            Exit Sub
        End If

        'Loop Setting
        For Loop_Index = 0 To 3
            'State Check
            If (CheckStatus1(hDev) = False) Then
                ButtonEnable()
                Exit Sub
            End If

            'Scan Speed
            LoadAddress = 20
            'CW Scan 8000pps
            Data = 4000
            ' Loop_Index runs 0 To 3, so this write and its wait happen four times with the same
            ' address 20 and data 4000; the index itself is not used inside the loop.
            If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
                Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
                ButtonEnable()
                Exit Sub
            End If

            'Homeposition waiting
            ReadyWait(hDev, StopCode, False)

            ' A bad stop code in any pass ends the whole demo, so the remaining passes and both
            ' address 21 writes are skipped.
            If (StopCode <> statusnum.MC07_STP_NORMAL) Then
                StopCodeDisplay(StopCode)
                ButtonEnable()
                Exit Sub
            End If

        Next Loop_Index

        'State Check
        If (CheckStatus1(hDev) = False) Then
            ButtonEnable()
            Exit Sub
        End If

        'New Velocity set
        LoadAddress = 21
        'CW Index
        Data = 30000
        ' Address 21 is written twice: 30000 here and 0 after the next wait, each followed by its
        ' own wait. In the error text it shows as H'15.
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            ButtonEnable()
            Exit Sub
        End If

        'Homeposition waiting
        ReadyWait(hDev, StopCode, False)

        If (StopCode <> statusnum.MC07_STP_NORMAL) Then
            StopCodeDisplay(StopCode)
            ButtonEnable()
            Exit Sub

        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            ButtonEnable()
            Exit Sub
        End If

        'CW Reset
        LoadAddress = 21
        Data = 0
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            ButtonEnable()
            Exit Sub
        End If

        'Home position waiting
        ReadyWait(hDev, StopCode, False)

        ' There is no stop-code test here because this is the final step: the code is displayed
        ' whether the end was normal or not, and ButtonEnable follows either way.
        StopCodeDisplay(StopCode)

        ButtonEnable()

    End Sub
    ''' <summary>
    ''' Writes five fixed values through MC07_LWDrive, then the home output condition and the home
    ''' margin pulse count. CheckStatus1 runs before each of these seven calls. Unlike the demo, it
    ''' does not disable buttons. It stops at the first failure, so earlier writes stay in effect
    ''' and later ones are never sent.
    ''' </summary>
    Private Sub Command_DataSet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_DataSet.Click
        Dim LoadAddress As Short
        Dim Data As Integer
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        ' Clearing the label first means a message from an earlier click never stays beside the
        ' outcome of this one.
        Label_Message.Text = ""

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If

        'Driver setting[F0]
        'Operation Speed
        LoadAddress = 5
        'Scan 5000pps
        Data = 5000
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            ' Hex(LoadAddress) shows the selector in hex. For example, 12 shows as H'C.
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If


        'New Velocity set Start-stop Speed
        LoadAddress = 12
        'Start-stop 1kpps
        Data = 1000
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If

        'New Velocity set Go Home
        LoadAddress = 6
        'Go Home 201600pps
        Data = 201608
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If

        'New Velocity set FL Low Limit
        LoadAddress = 7
        'CW FL Low Limit temporarily pulse value
        Data = 65537000
        ' Data is a 32-bit Integer, so values above the Short range, such as 65537000, can be
        ' passed.
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            ' Chr(13) & Chr(10) builds the same line break that System.Environment.NewLine gives
            ' on Windows, so these messages look like the others.
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & Chr(13) & Chr(10) & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If

        'New Velocity set  FL High Limit
        LoadAddress = 8
        'CW FL High Limit temporarily pulse value
        Data = 13107400
        If (AL2A.MC07_LWDrive(hDev, LoadAddress, Data, result) = False) Then
            Label_Message.Text = "It failed in MC07_LWDrive(H'" & Hex(LoadAddress) & ") : MC07_Result(1)=" & Str(result.MC07_Result(1)) & Chr(13) & Chr(10) & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If

        'Setting SYSTEM PARAMETER
        'SetOrgSpec[A0]
        'Home Position Output Condition Setting
        If (AL2A.MC07_SetOrgSpec(hDev, &H8000S, result) = False) Then
            ' The &H8000S passed above is a Short literal with only the top bit set, which is
            ' -32768 as a signed value; the S suffix keeps it a Short.
            Label_Message.Text = "It failed in MC07_SetOrgSpec() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'State Check
        If (CheckStatus1(hDev) = False) Then
            Exit Sub
        End If


        'SetOrgMarginPulse[B7]
        If (AL2A.MC07_SetOrgMarginPulse(hDev, 5, result) = False) Then
            Label_Message.Text = "It failed in MC07_SetOrgMarginPulse() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        ' Reached only when all seven status checks and all seven calls have succeeded.
        Label_Message.Text = "DATA SET Succeed"
    End Sub
    ''' <summary>
    ''' End stops the whole program at once from this button.
    ''' </summary>
    Private Sub Command_End_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_End.Click

        End
    End Sub
    ''' <summary>
    ''' Starts with only Button_Env and Button_End usable and every motion button disabled, and the
    ''' label asks for the environment setting first.
    ''' </summary>
    Private Sub Smp_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Button_Env.Enabled = True
        Button_Open.Enabled = False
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
        Label_NowAddress.Text = "Please environmental setting."
    End Sub
    ''' <summary>
    ''' Releases the device handle, the unit handle and four port handles as the form closes. No
    ''' result is checked, so a failing call does not stop the later ones. The unit is told to stop
    ''' communicating before MC07_UClose. The second input and output pair is closed here as well,
    ''' though the open handler in this file opens only the first pair.
    ''' </summary>
    Private Sub Smp_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        'BClose
        AL2A.MC07_BClose(hDev, result)

        'MC07_UWExUnitCommControl (unit stop)
        AL2A.MC07_UWExUnitCommControl(hUnit, AL2A.MC07_EX_UNIT_COMM_STOP, result)

        'UClose
        AL2A.MC07_UClose(hUnit, result)

        'InPort close
        AL2A.MC07_BPortClose(hInPort1, result)

        'OutPort close
        AL2A.MC07_BPortClose(hOutPort1, result)

        'InPort close
        AL2A.MC07_BPortClose(hInPort2, result)

        'OutPort close
        AL2A.MC07_BPortClose(hOutPort2, result)

    End Sub
    ''' <summary>
    ''' Reads the unit's communication status word and returns True only when bit &amp;H2
    ''' (connected) is set and bit &amp;H4 (disconnect latch) is clear. Every other outcome writes a
    ''' message to Label_Message_ExtIO and returns the Boolean default False, because the function
    ''' name is assigned only on success. Example: status &amp;H3 returns True, &amp;H7 reports the
    ''' latch, and &amp;H1 reports not connected.
    ''' </summary>
    Private Function CheckExtUnitStatus(ByVal UnitHandle As Integer) As Boolean
        Dim pStatus As Short
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        If (AL2A.MC07_URExUnitCommStatus(UnitHandle, pStatus, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_URExUnitCommStatus() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
        Else
            If ((pStatus And &H2) = &H0) Then
                Label_Message_ExtIO.Text = "EXTEND UNIT STATUS is not Connected." & System.Environment.NewLine & " Please Check EXTEND UNIT connection"
            Else
                If ((pStatus And &H4) <> &H0) Then
                    Label_Message_ExtIO.Text = "EXTEND UNIT STATUS is DISCONNECT LATCH." & System.Environment.NewLine & "Please Click 'Latch Clear' button"
                Else
                    CheckExtUnitStatus = True
                End If
            End If
        End If
    End Function
    ''' <summary>
    ''' Brings up the extension I/O unit in a fixed order. It opens &amp;H4010, sets the
    ''' communication mode, starts communication, polls until connected, opens the first input and
    ''' output ports, then shows the four low output bits. Each failure closes what was opened so
    ''' far and exits. Paths where an AL2A call fails also re-enable Button_Env.
    ''' </summary>
    Private Sub Command_OpenExtIO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_OpenExtIO.Click
        Dim pBin As Short
        Dim pStatus As Short
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        Label_Message_ExtIO.Text = ""

        'Open
        If (AL2A.MC07_UOpen(&H4010, hUnit, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_UOpen() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Button_Env.Enabled = True
            Exit Sub
        End If

        'MC07_UWExUnitCommMode
        If (AL2A.MC07_UWExUnitCommMode(hUnit, AL2A.MC07_EX_UNIT_COMM_RATE_5, 3, AL2A.MC07_EX_UNIT_COMM_16BIT, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_UWExUnitCommMode() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            AL2A.MC07_UClose(hUnit, result)
            Button_Env.Enabled = True
            Exit Sub
        End If

        '-----------------------------------------------------------------------------------------------------
        'User program
        'MC07_UWExUnitCommControl (unit start)
        If (AL2A.MC07_UWExUnitCommControl(hUnit, AL2A.MC07_EX_UNIT_COMM_START, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_UWExUnitCommControl(START)" & System.Environment.NewLine & " : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            AL2A.MC07_UClose(hUnit, result)
            Button_Env.Enabled = True
            Exit Sub
        End If

        'Check the Comm. cond. (Polling)
        Dim Deadline As Date = Now.AddSeconds(3)
        ' Deadline is set once before the loop, so the three-second limit counts from the first
        ' poll and not from each pass.
        Do
            ' The loop keeps spinning only while the unit is polling (bit &H1 set) with no
            ' disconnect latch (bit &H4 clear) but is not yet connected (bit &H2 clear), for at
            ' most three seconds. Any other status leaves the Sub.
            If (AL2A.MC07_URExUnitCommStatus(hUnit, pStatus, result) = False) Then
                Label_Message_ExtIO.Text = "It failed in MC07_URExUnitCommStatus() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
                AL2A.MC07_UClose(hUnit, result)
                Button_Env.Enabled = True
                Exit Sub
            End If

            ' A unit that is not polling fails at once with no retry, however much time is left.
            If ((pStatus And &H1) = &H0) Then
                Label_Message_ExtIO.Text = "EXTEND UNIT STATUS is not Polling." & System.Environment.NewLine & "Please Check EXTEND UNIT connection"
                AL2A.MC07_UClose(hUnit, result)
                Exit Sub
            End If

            ' Even when the latch clear succeeds, the handler closes the unit and exits, leaving
            ' the latch message so the user must run Open again.
            If ((pStatus And &H4) <> &H0) Then
                Label_Message_ExtIO.Text = "EXTEND UNIT STATUS is DISCONNECT LATCH." & System.Environment.NewLine & " Please Check EXTEND UNIT connection"

                If (AL2A.MC07_UWExUnitCommControl(hUnit, AL2A.MC07_EX_UNIT_COMM_DISC_LATCH_CLR, result) = False) Then
                    Label_Message_ExtIO.Text = "It failed in MC07_UWExUnitCommControl(LATCH_CLR) " & System.Environment.NewLine & ": MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
                    AL2A.MC07_UClose(hUnit, result)
                    Button_Env.Enabled = True
                    Exit Sub
                Else
                    AL2A.MC07_UClose(hUnit, result)
                    Exit Sub
                End If

            End If

            ' Example: a status of &H1 read after Now passes Deadline ends here, while the same
            ' &H1 read earlier just loops again.
            If ((pStatus And &H2) = &H0) And (Now > Deadline) Then
                Label_Message_ExtIO.Text = "EXTEND UNIT STATUS is not Connected." & System.Environment.NewLine & " Please Check EXTEND UNIT connection"
                AL2A.MC07_UClose(hUnit, result)
                Exit Sub
            End If

        Loop Until ((pStatus And &H2) <> &H0)

        'InPort Open
        If (AL2A.MC07_BPortOpen(&H4010, AL2A.MC07_EXP0_IN, hInPort1, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortOpen() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            AL2A.MC07_UClose(hUnit, result)
            Button_Env.Enabled = True
            Exit Sub
        End If

        'OutPort open
        If (AL2A.MC07_BPortOpen(&H4010, AL2A.MC07_EXP0_OUT, hOutPort1, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortOpen() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            ' The input port opened just before is closed as well, along with the unit.
            AL2A.MC07_UClose(hUnit, result)
            AL2A.MC07_BPortClose(hInPort1, result)
            Button_Env.Enabled = True
            Exit Sub
        End If

        'InPort read
        If (AL2A.MC07_BPortIn(hOutPort1, pBin, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            AL2A.MC07_UClose(hUnit, result)
            AL2A.MC07_BPortClose(hInPort1, result)
            AL2A.MC07_BPortClose(hOutPort1, result)

            Button_Env.Enabled = True
            Exit Sub
        End If

        ' pBin is read from hOutPort1, so bits 0 to 3 give the current state of outputs 0 to 3.
        ' For example, pBin = &H5 shows ON, OFF, ON, OFF.
        If ((pBin And &H1) <> &H0) Then
            Label_ExtOut0.Text = "ON"
        Else
            Label_ExtOut0.Text = "OFF"
        End If
        If ((pBin And &H2) <> &H0) Then
            Label_ExtOut1.Text = "ON"
        Else
            Label_ExtOut1.Text = "OFF"
        End If
        If ((pBin And &H4) <> &H0) Then
            Label_ExtOut2.Text = "ON"
        Else
            Label_ExtOut2.Text = "OFF"
        End If
        If ((pBin And &H8) <> &H0) Then
            Label_ExtOut3.Text = "ON"
        Else
            Label_ExtOut3.Text = "OFF"
        End If

        ' The button is enabled before PerformClick because PerformClick raises Click only for a
        ' button that can be selected, so the input readout runs once as part of opening.
        Button_ReadExtIn0.Enabled = True
        Button_ReadExtIn0.PerformClick()

        ' The open button is disabled only here, after every step has worked, so a failed open can
        ' be retried.
        Button_OpenExtIO.Enabled = False
        Button_CloseExtIO.Enabled = True
        Button_ExtLatchClr.Enabled = True
        Button_ExtOut0.Enabled = True
        Button_ExtOut1.Enabled = True
        Button_ExtOut2.Enabled = True
        Button_ExtOut3.Enabled = True
    End Sub
    ''' <summary>
    ''' Shuts down in reverse of opening: it stops communication, closes the unit, then closes the
    ''' two ports. It stops at the first failing call without undoing anything, so the remaining
    ''' labels and buttons stay as they were; a failed stop does re-enable Button_Env. Only a full
    ''' success clears the readouts and returns the buttons to their pre-open state.
    ''' </summary>
    Private Sub Command_CloseExtIO_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_CloseExtIO.Click
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        'MC07_UWExUnitCommControl (unit stop)
        If (AL2A.MC07_UWExUnitCommControl(hUnit, AL2A.MC07_EX_UNIT_COMM_STOP, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_UWExUnitCommControl(STOP) " & System.Environment.NewLine & ": MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Button_Env.Enabled = True
            Exit Sub
        End If

        'Close
        If (AL2A.MC07_UClose(hUnit, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_UClose() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'InPort close
        If (AL2A.MC07_BPortClose(hInPort1, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortClose() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        'OutPort close
        If (AL2A.MC07_BPortClose(hOutPort1, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortClose() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        Label_Message_ExtIO.Text = ""
        Label_ExtOut0.Text = ""
        Label_ExtOut1.Text = ""
        Label_ExtOut2.Text = ""
        Label_ExtOut3.Text = ""
        Label_ExtIn0.Text = ""
        Label_ExtIn1.Text = ""
        Label_ExtIn2.Text = ""
        Label_ExtIn3.Text = ""

        Button_Env.Enabled = True
        Button_OpenExtIO.Enabled = True
        Button_CloseExtIO.Enabled = False
        Button_ExtLatchClr.Enabled = False
        Button_ReadExtIn0.Enabled = False
        Button_ExtOut0.Enabled = False
        Button_ExtOut1.Enabled = False
        Button_ExtOut2.Enabled = False
        Button_ExtOut3.Enabled = False

    End Sub
    ''' <summary>
    ''' Clears the disconnect latch on the hUnit kept by the open handler, which enables this button
    ''' only after a full open. It does not check status first.
    ''' </summary>
    Private Sub Command_ExtLatchClr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ExtLatchClr.Click
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        If (AL2A.MC07_UWExUnitCommControl(hUnit, AL2A.MC07_EX_UNIT_COMM_DISC_LATCH_CLR, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_UWExUnitCommControl(LATCH_CLR)" & System.Environment.NewLine & ": MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
        Else
            Label_Message_ExtIO.Text = "DISCONNECT LATCH CLEAR succeed"

        End If

    End Sub
    ''' <summary>
    ''' Toggles output bit 0 by reading the output port, then clearing bit 0 with an AND mask if it
    ''' is set or setting it with an OR of 1 if it is not; the other bits are left alone. It then
    ''' checks the unit is still connected and reads the port again, so the label shows the state
    ''' read back rather than the state intended.
    ''' </summary>
    Private Sub Command_ExtOut0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button_ExtOut0.Click
        Dim pBin As Short
        Dim result As AL2A.MC07_S_RESULT
        result = New AL2A.MC07_S_RESULT
        result.Initialize()

        Label_Message_ExtIO.Text = ""

        'InPort read
        If (AL2A.MC07_BPortIn(hOutPort1, pBin, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        If ((pBin And &H1) <> &H0) Then
            ' &HFFFES is a Short literal equal to -2, with every bit set except bit 0, so ANDing
            ' it turns off bit 0 only. Example: outputs &H5 become &H4.
            pBin = &HFFFES
            If (AL2A.MC07_BPortAndOut(hOutPort1, pBin, result) = False) Then
                Label_Message_ExtIO.Text = "It failed in MC07_BPortAndOut() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
                Exit Sub
            End If
        Else
            ' An OR mask of 1 turns on bit 0 only. Example: outputs &H4 become &H5.
            pBin = 1
            If (AL2A.MC07_BPortOrOut(hOutPort1, pBin, result) = False) Then
                Label_Message_ExtIO.Text = "It failed in MC07_BPortOrOut() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
                Exit Sub
            End If
        End If

        ' On a dropped or latched unit the handler exits before the read-back, leaving
        ' Label_ExtOut0 unchanged and the status message from CheckExtUnitStatus in place.
        If (CheckExtUnitStatus(hUnit) = False) Then
            Exit Sub
        End If

        If (AL2A.MC07_BPortIn(hOutPort1, pBin, result) = False) Then
            Label_Message_ExtIO.Text = "It failed in MC07_BPortIn() : MC07_Result(1)=" & Str(result.MC07_Result(1)) & System.Environment.NewLine & ": MC07_Result(2)=" & Str(result.MC07_Result(2))
            Exit Sub
        End If

        If ((pBin And &H1) <> &H0) Then
            Label_ExtOut0.Text = "ON"
        Else
            Label_ExtOut0.Text = "OFF"
        End If

    End Sub
End Class
