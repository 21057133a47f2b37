' Declares the constants, marshalling structures and native entry points of AL2A.dll, which the
' rest of the program calls to configure a board, talk to its slave units and drive their axes and
' I/O ports. Calls work at three levels of handle. Board-level calls take a board number.
' MC07_UOpen yields a unit handle for the U-prefixed calls. MC07_BOpen and MC07_BPortOpen yield
' axis or port handles for most of the remaining calls. Every Boolean-returning call also takes an
' MC07_S_RESULT by reference. Any structure with array fields must have Initialize called before
' it is passed, so each array's length matches the SizeConst the marshaller copies inline.
Option Strict Off
Option Explicit On
Imports System.Runtime.InteropServices

''' <summary>
''' Module members are implicitly Shared, so callers use these constants, structures and functions
''' unqualified once the module is in the project.
''' </summary>
Module AL2A
    '===============================================================================
    ' ID: dCODE=$5823FFD5 SystemSelect=dCODE_NONE
    '===============================================================================
    '     ALPHA2 For Win32      Ver.2.00
    '   Header files for VB            AL2A.BAS
    '
    '===============================================================================

    '----- MC07 parameter definition -----
    Public Const MC07_AL2PCI_BOARD_0 As Short = &H4000s
    ''' <summary>
    ''' Board numbers are a fixed &amp;H4000 base plus the board index in the low two bits, e.g.
    ''' MC07_AL2PCI_BOARD_2 = &amp;H4000 + 2 = &amp;H4002.
    ''' </summary>
    Public Const MC07_AL2PCI_BOARD_1 As Short = &H4001s
    Public Const MC07_AL2PCI_BOARD_2 As Short = &H4002s
    Public Const MC07_AL2PCI_BOARD_3 As Short = &H4003s

    ''' <summary>
    ''' These are ordinal codes 0 to 3 passed as CommRate, not the rates themselves;
    ''' MC07_COMM_RATE_20 is 3.
    ''' </summary>
    Public Const MC07_COMM_RATE_2 As Short = 0
    Public Const MC07_COMM_RATE_5 As Short = 1
    Public Const MC07_COMM_RATE_10 As Short = 2
    Public Const MC07_COMM_RATE_20 As Short = 3

    ''' <summary>
    ''' The slave number sits in bits 4 to 7, e.g. MC07_SLAVE_A = 10 shifted left 4 = &amp;HA0.
    ''' There are 15 constants, 1 through F, with no slave 0, and this count matches the 15
    ''' SlaveType entries in MC07_S_SLAVE_INFO.
    ''' </summary>
    Public Const MC07_SLAVE_1 As Short = &H10s
    Public Const MC07_SLAVE_2 As Short = &H20s
    Public Const MC07_SLAVE_3 As Short = &H30s
    Public Const MC07_SLAVE_4 As Short = &H40s
    Public Const MC07_SLAVE_5 As Short = &H50s
    Public Const MC07_SLAVE_6 As Short = &H60s
    Public Const MC07_SLAVE_7 As Short = &H70s
    Public Const MC07_SLAVE_8 As Short = &H80s
    Public Const MC07_SLAVE_9 As Short = &H90s
    Public Const MC07_SLAVE_A As Short = &HA0s
    Public Const MC07_SLAVE_B As Short = &HB0s
    Public Const MC07_SLAVE_C As Short = &HC0s
    Public Const MC07_SLAVE_D As Short = &HD0s
    Public Const MC07_SLAVE_E As Short = &HE0s
    Public Const MC07_SLAVE_F As Short = &HF0s

    ''' <summary>
    ''' Sub-unit values are &amp;H800 plus the index in bits 8 and 9, e.g. MC07_SUB_UNIT_3 =
    ''' &amp;H800 + &amp;H300 = &amp;HB00. Board, slave and sub-unit values use non-overlapping
    ''' bits, so Or-ing one of each keeps every field intact: &amp;H4001 Or &amp;H20 Or &amp;H900 =
    ''' &amp;H4921.
    ''' </summary>
    Public Const MC07_SUB_UNIT_0 As Short = &H800s
    Public Const MC07_SUB_UNIT_1 As Short = &H900s
    Public Const MC07_SUB_UNIT_2 As Short = &HA00s
    Public Const MC07_SUB_UNIT_3 As Short = &HB00s

    ''' <summary>
    ''' These are axis indices 0 to 5, used where a parameter is a single Short Axis (MC07_BOpen,
    ''' the McmRam calls). They are not the bitmasks that AxisSel parameters take.
    ''' </summary>
    Public Const MC07_X As Short = 0
    Public Const MC07_Y As Short = 1
    Public Const MC07_Z As Short = 2
    Public Const MC07_A As Short = 3
    Public Const MC07_B As Short = 4
    Public Const MC07_C As Short = 5

    ''' <summary>
    ''' The EX and GEX groups reuse small numbers, and MC07_EX_UNIT_COMM_RATE_5 (2) equals
    ''' MC07_COMM_RATE_10. The meaning of a value therefore depends only on which function receives
    ''' it, so constants from different groups must not be mixed.
    ''' </summary>
    Public Const MC07_EX_UNIT_COMM_RATE_5 As Short = 2
    Public Const MC07_EX_UNIT_COMM_16BIT As Short = 0
    Public Const MC07_EX_UNIT_COMM_32BIT As Short = 1
    Public Const MC07_EX_UNIT_COMM_START As Short = 0
    Public Const MC07_EX_UNIT_COMM_STOP As Short = 1
    Public Const MC07_EX_UNIT_COMM_DISC_LATCH_CLR As Short = 2
    Public Const MC07_GEX_UNIT_COMM_RATE_10 As Short = 3
    ''' <summary>
    ''' For the GEX unit, the IoBit choice extends the EX choice of 0 (16 bit) and 1 (32 bit) with a
    ''' third code, 2.
    ''' </summary>
    Public Const MC07_GEX_UNIT_COMM_64BIT As Short = 2
    Public Const MC07_GEX_UNIT_COMM_START As Short = 0
    Public Const MC07_GEX_UNIT_COMM_STOP As Short = 1
    Public Const MC07_GEX_UNIT_COMM_DISC_LATCH_CLR As Short = 2

    ''' <summary>
    ''' These are sequential selectors 0 to 5; ORG_STATUS continues the numbering straight after
    ''' STATUS5.
    ''' </summary>
    Public Const MC07_STATUS1 As Short = 0
    Public Const MC07_STATUS2 As Short = 1
    Public Const MC07_STATUS3 As Short = 2
    Public Const MC07_STATUS4 As Short = 3
    Public Const MC07_STATUS5 As Short = 4
    Public Const MC07_ORG_STATUS As Short = 5

    ''' <summary>
    ''' The base ports are numbered 0 to 11. The GEXP inputs use &amp;H20 to &amp;H23, and each GEXP
    ''' output is its input with bit 3 set, e.g. MC07_GEXP2_OUT = &amp;H22 Or &amp;H08 = &amp;H2A.
    ''' </summary>
    Public Const MC07_GP_IN As Short = 0
    Public Const MC07_GP_OUT As Short = 1
    Public Const MC07_EXP0_IN As Short = 2
    Public Const MC07_EXP1_IN As Short = 3
    Public Const MC07_EXP0_OUT As Short = 4
    Public Const MC07_EXP1_OUT As Short = 5
    Public Const MC07_CTLP0_IN As Short = 6
    Public Const MC07_CTLP0_OUT As Short = 7
    Public Const MC07_GP0_IN As Short = 8
    Public Const MC07_GP1_IN As Short = 9
    Public Const MC07_GP0_OUT As Short = 10
    Public Const MC07_GP1_OUT As Short = 11
    Public Const MC07_GEXP0_IN As Short = &H20
    Public Const MC07_GEXP1_IN As Short = &H21
    Public Const MC07_GEXP2_IN As Short = &H22
    Public Const MC07_GEXP3_IN As Short = &H23
    Public Const MC07_GEXP0_OUT As Short = &H28
    Public Const MC07_GEXP1_OUT As Short = &H29
    Public Const MC07_GEXP2_OUT As Short = &H2A
    Public Const MC07_GEXP3_OUT As Short = &H2B

    ''' <summary>
    ''' The origin-type values jump from 5 to 10, so code must not loop or range-check them as if 0
    ''' to 12 were contiguous.
    ''' </summary>
    Public Const MC07_ORG0 As Short = 0
    Public Const MC07_ORG1 As Short = 1
    Public Const MC07_ORG2 As Short = 2
    Public Const MC07_ORG3 As Short = 3
    Public Const MC07_ORG4 As Short = 4
    Public Const MC07_ORG5 As Short = 5
    Public Const MC07_ORG10 As Short = 10
    Public Const MC07_ORG11 As Short = 11
    Public Const MC07_ORG12 As Short = 12

    ''' <summary>
    ''' These direction codes feed the Dir parameters of the circular interpolation calls, and
    ''' MC07_GetCirCenterPosition returns one of them through pDir.
    ''' </summary>
    Public Const MC07_CCW As Short = 0
    Public Const MC07_CW As Short = 1

    ''' <summary>
    ''' Each axis gets one bit, at the position of its MC07_X..MC07_C index, e.g. MC07_SEL_Z = 1
    ''' shifted left 2 = &amp;H4. The combined masks are plain Or's of these bits, e.g.
    ''' MC07_SEL_X_Z_A = &amp;H1 Or &amp;H4 Or &amp;H8 = &amp;HD, and all six axes give &amp;H3F.
    ''' </summary>
    Public Const MC07_SEL_X As Integer = &H1
    Public Const MC07_SEL_Y As Integer = &H2
    Public Const MC07_SEL_Z As Integer = &H4
    Public Const MC07_SEL_A As Integer = &H8
    Public Const MC07_SEL_B As Integer = &H10
    Public Const MC07_SEL_C As Integer = &H20
    Public Const MC07_SEL_X_Y As Integer = &H3
    Public Const MC07_SEL_X_Z As Integer = &H5
    Public Const MC07_SEL_X_A As Integer = &H9
    Public Const MC07_SEL_Y_Z As Integer = &H6
    Public Const MC07_SEL_Y_A As Integer = &HA
    Public Const MC07_SEL_Z_A As Integer = &HC
    Public Const MC07_SEL_X_Y_Z As Integer = &H7
    Public Const MC07_SEL_X_Y_A As Integer = &HB
    Public Const MC07_SEL_X_Z_A As Integer = &HD
    Public Const MC07_SEL_Y_Z_A As Integer = &HE
    Public Const MC07_SEL_X_Y_Z_A As Integer = &HF
    Public Const MC07_SEL_X_Y_Z_A_B_C As Integer = &H3F
    ''' <summary>
    ''' Output port masks sit in the low 16 bits. Each matching input mask below is the same bit
    ''' shifted left 16, e.g. MC07_SEL_EXP0_OUT &amp;H4 becomes MC07_SEL_EXP0_IN &amp;H40000.
    ''' </summary>
    Public Const MC07_SEL_GP_OUT As Integer = &H1
    Public Const MC07_SEL_EXP0_OUT As Integer = &H4
    Public Const MC07_SEL_EXP1_OUT As Integer = &H8
    Public Const MC07_SEL_CTLP0_OUT As Integer = &H2
    Public Const MC07_SEL_GP0_OUT As Integer = &H10
    Public Const MC07_SEL_GP1_OUT As Integer = &H20
    Public Const MC07_SEL_EXP0_EXP1_OUT As Integer = &HC
    Public Const MC07_SEL_GP0_GP1_OUT As Integer = &H30
    ''' <summary>
    ''' The GEXP output masks reuse the low bits of the base port masks, so MC07_SEL_GEXP0_OUT has
    ''' the same value as MC07_SEL_GP_OUT (&amp;H1). The GEXU output masks occupy bits 8 to 11.
    ''' </summary>
    Public Const MC07_SEL_GEXP0_OUT As Integer = &H1
    Public Const MC07_SEL_GEXP1_OUT As Integer = &H2
    Public Const MC07_SEL_GEXP2_OUT As Integer = &H4
    Public Const MC07_SEL_GEXP3_OUT As Integer = &H8
    Public Const MC07_SEL_GEXP0_GEXP1_OUT As Integer = &H3
    Public Const MC07_SEL_GEXP2_GEXP3_OUT As Integer = &HC
    Public Const MC07_SEL_GEXU0_OUT As Integer = &H100
    Public Const MC07_SEL_GEXU1_OUT As Integer = &H200
    Public Const MC07_SEL_GEXU2_OUT As Integer = &H400
    Public Const MC07_SEL_GEXU3_OUT As Integer = &H800
    Public Const MC07_SEL_GP_IN As Integer = &H10000
    Public Const MC07_SEL_EXP0_IN As Integer = &H40000
    Public Const MC07_SEL_EXP1_IN As Integer = &H80000
    Public Const MC07_SEL_CTLP0_IN As Integer = &H20000
    Public Const MC07_SEL_GP0_IN As Integer = &H100000
    Public Const MC07_SEL_GP1_IN As Integer = &H200000
    Public Const MC07_SEL_EXP0_EXP1_IN As Integer = &HC0000
    Public Const MC07_SEL_GP0_GP1_IN As Integer = &H300000
    ''' <summary>
    ''' The input masks repeat the shift-by-16 rule, and so share values with the base input masks;
    ''' MC07_SEL_GEXP1_IN equals MC07_SEL_CTLP0_IN (&amp;H20000). The GEXU inputs land in bits 24 to
    ''' 27, e.g. &amp;H100 shifted left 16 = &amp;H1000000.
    ''' </summary>
    Public Const MC07_SEL_GEXP0_IN As Integer = &H10000
    Public Const MC07_SEL_GEXP1_IN As Integer = &H20000
    Public Const MC07_SEL_GEXP2_IN As Integer = &H40000
    Public Const MC07_SEL_GEXP3_IN As Integer = &H80000
    Public Const MC07_SEL_GEXP0_GEXP1_IN As Integer = &H30000
    Public Const MC07_SEL_GEXP2_GEXP3_IN As Integer = &HC0000
    Public Const MC07_SEL_GEXU0_IN As Integer = &H1000000
    Public Const MC07_SEL_GEXU1_IN As Integer = &H2000000
    Public Const MC07_SEL_GEXU2_IN As Integer = &H4000000
    Public Const MC07_SEL_GEXU3_IN As Integer = &H8000000

    '----- MC07 structure definition -----
    Public Structure MC07_S_RESULT
        ''' <summary>
        ''' ByValArray makes the marshaller copy exactly four Shorts inline. A freshly declared
        ''' structure leaves this array field Nothing until Initialize runs.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim MC07_Result() As Short
        Public Sub Initialize()
            ' ReDim takes an upper bound, so 3 gives four elements, matching SizeConst:=4.
            ReDim MC07_Result(3)
        End Sub
    End Structure
    ''' <summary>
    ''' This four-Short block is what MC07_SetData fills from an Integer and MC07_GetData turns back
    ''' into one. It is the data form taken by MC07_IWDrive, MC07_IWData and MC07_IRDrive.
    ''' </summary>
    Public Structure MC07_S_DATA
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim MC07_Data() As Short
        Public Sub Initialize()
            ReDim MC07_Data(3)
        End Sub
    End Structure
    ''' <summary>
    ''' Both arrays must be allocated through Initialize before MC07_ReadSlaveInfo writes into them.
    ''' GExuType's 60 entries equal 15 × 4, the counts of the slave and sub-unit constants.
    ''' </summary>
    Public Structure MC07_S_SLAVE_INFO
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=15)> Dim SlaveType() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=60)> Dim GExuType() As Short

        Public Sub Initialize()
            ' Upper bound 14 gives 15 elements, matching SizeConst:=15.
            ReDim SlaveType(14)
            ' Upper bound 59 gives the 60 elements required by SizeConst:=60.
            ReDim GExuType(59)
        End Sub
    End Structure

    ''' <summary>
    ''' The fields are laid out sequentially in declaration order, the default for structures, so
    ''' reordering, adding or retyping a field shifts every later offset the native side reads. The
    ''' six scalar ports come first, then ten inline four-Short arrays.
    ''' </summary>
    Public Structure MC07_S_IN_PORT
        Dim Gpin As Short
        Dim Gp0in As Short
        Dim Gp1in As Short
        Dim Exp0in As Short
        Dim Exp1in As Short
        Dim Ctlp0in As Short
        ''' <summary>
        ''' Each GExu array is copied inline as four Shorts. The output arrays also appear in this
        ''' input structure, in the same order as in MC07_S_OUT_PORT.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu0in() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu1in() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu2in() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu3in() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu0out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu1out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu2out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu3out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExpin() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExpout() As Short

        ''' <summary>
        ''' Every array field must be allocated here. The six scalar Short fields need no setup.
        ''' </summary>
        Public Sub Initialize()
            ReDim GExu0in(3)
            ReDim GExu1in(3)
            ReDim GExu2in(3)
            ReDim GExu3in(3)
            ReDim GExu0out(3)
            ReDim GExu1out(3)
            ReDim GExu2out(3)
            ReDim GExu3out(3)
            ReDim GExpin(3)
            ReDim GExpout(3)
        End Sub
    End Structure

    ''' <summary>
    ''' This holds the output-side fields of MC07_S_IN_PORT in the same relative order, and is the
    ''' buffer passed to MC07_UPortOut, MC07_UPortOrOut and MC07_UPortAndOut.
    ''' </summary>
    Public Structure MC07_S_OUT_PORT
        Dim Gpout As Short
        Dim Gp0out As Short
        Dim Gp1out As Short
        Dim Exp0out As Short
        Dim Exp1out As Short
        Dim Ctlp0out As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu0out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu1out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu2out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExu3out() As Short
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=4)> Dim GExpout() As Short

        Public Sub Initialize()
            ReDim GExu0out(3)
            ReDim GExu1out(3)
            ReDim GExu2out(3)
            ReDim GExu3out(3)
            ReDim GExpout(3)
        End Sub
    End Structure

    ''' <summary>
    ''' This holds the four per-axis status records, then the input ports, as filled by
    ''' MC07_URStatus1Io, MC07_URStatus1PcntIo and MC07_UWRDrive. Only InPort contains arrays, so
    ''' Initialize only has to reach that field.
    ''' </summary>
    Public Structure MC07_S_UNIT_STATUS
        Dim X As MC07_S_STATUS_DATA
        Dim Y As MC07_S_STATUS_DATA
        Dim Z As MC07_S_STATUS_DATA
        Dim A As MC07_S_STATUS_DATA
        Dim InPort As MC07_S_IN_PORT

        Public Sub Initialize()
            ' Calling InPort.Initialize on the field itself allocates the arrays in this
            ' structure's own copy, because InPort is a field and not a local copy.
            InPort.Initialize()
        End Sub
    End Structure

    ''' <summary>
    ''' This is the six-axis form, adding B and C, and is required by the _6 read functions. It
    ''' pairs with MC07_SEL_X_Y_Z_A_B_C (&amp;H3F); the four-axis structure has no room for B or C.
    ''' </summary>
    Public Structure MC07_S_UNIT_STATUS_6
        Dim X As MC07_S_STATUS_DATA
        Dim Y As MC07_S_STATUS_DATA
        Dim Z As MC07_S_STATUS_DATA
        Dim A As MC07_S_STATUS_DATA
        Dim B As MC07_S_STATUS_DATA
        Dim C As MC07_S_STATUS_DATA
        Dim InPort As MC07_S_IN_PORT

        Public Sub Initialize()
            InPort.Initialize()
        End Sub
    End Structure

    ''' <summary>
    ''' This holds the per-axis command and data records, then the output ports. It is the input for
    ''' MC07_UWDriveIo and MC07_UWRDrive, and its Initialize only needs to allocate OutPort's
    ''' arrays.
    ''' </summary>
    Public Structure MC07_S_UNIT_COMMAND
        Dim X As MC07_S_COMMAND_DATA
        Dim Y As MC07_S_COMMAND_DATA
        Dim Z As MC07_S_COMMAND_DATA
        Dim A As MC07_S_COMMAND_DATA
        Dim OutPort As MC07_S_OUT_PORT

        Public Sub Initialize()
            OutPort.Initialize()
        End Sub
    End Structure

    Public Structure MC07_S_COMMAND_BUF
        ''' <summary>
        ''' MC07_BufWDrive takes this command buffer together with MC07_S_DATA_BUF and a separate
        ''' Count; both buffers hold 16 entries.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Dim Command() As Short

        Public Sub Initialize()
            ReDim Command(15)
        End Sub
    End Structure

    Public Structure MC07_S_DATA_BUF
        ''' <summary>
        ''' This holds 16 Integer data words, positionally paired with the 16 Short commands of
        ''' MC07_S_COMMAND_BUF.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Dim Data() As Integer

        Public Sub Initialize()
            ReDim Data(15)
        End Sub
    End Structure
    Public Structure MC07_S_STATUS_BUF
        ''' <summary>
        ''' This holds 16 status Shorts, filled by MC07_AllRStatus once Initialize has allocated the
        ''' array.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Dim Status() As Short

        Public Sub Initialize()
            ReDim Status(15)
        End Sub
    End Structure

    ''' <summary>
    ''' These are four consecutive Shorts per axis and are nested in axis order inside
    ''' MC07_S_UNIT_MCM_ERROR_STATUS.
    ''' </summary>
    Public Structure MC07_S_AXIS_MCM_ERROR_STATUS
        Dim ErrorCode As Short
        Dim MccErrorStatus As Short
        Dim MccErrorStatusMask As Short
        Dim OriginErrorStatus As Short
    End Structure

    Public Structure MC07_S_AXIS_MCM_INFO
        Dim Address As Integer
    End Structure
    Public Structure MC07_S_AXIS_MCM_SPEC
        Dim Spec As Short
    End Structure
    Public Structure MC07_S_AXIS_MCM_START_DATA
        Dim Address As Integer
    End Structure

    ''' <summary>
    ''' The two Shorts fill exactly four bytes, so Data starts on a four-byte boundary with no
    ''' padding under default packing.
    ''' </summary>
    Public Structure MC07_S_AXIS_MCM_STATUS
        Dim Status As Short
        Dim NopData As Short
        Dim Data As Integer
    End Structure
    ''' <summary>
    ''' Under default sequential packing, two padding bytes follow Command so that Data begins at
    ''' offset 4. Changing the Pack setting or the field types would move Data.
    ''' </summary>
    Public Structure MC07_S_COMMAND_DATA
        Dim Command As Short
        Dim Data As Integer
    End Structure

    Public Structure MC07_S_COM_STATUS
        Dim Status As Short
        Dim ComList As Short
    End Structure
    Public Structure MC07_S_ERR_STOP
        ''' <summary>
        ''' An array of these is passed to MC07_Environment2 as ErrStop.
        ''' </summary>
        Dim AxisStop As Short
        Dim IoStop As Short
    End Structure

    Public Structure MC07_S_ORG_PARAM
        ''' <summary>
        ''' Every field here is Integer, as MC07_ReadOrgParam fills it. Several setters take Short
        ''' (Spec, and the three delays in MC07_SetOrgDelay), and converting an Integer outside
        ''' -32768..32767 to Short raises OverflowException.
        ''' </summary>
        Dim Spec As Integer
        Dim MarginPulse As Integer
        Dim LimitDelay As Integer
        Dim ScanDelay As Integer
        Dim PulseDelay As Integer
        Dim CScanErrorPulse As Integer
        Dim PulseErrorPulse As Integer
        Dim OffsetPulse As Integer
        Dim PresetPulse As Integer
    End Structure

    Public Structure MC07_S_SPEED_RATE
        ''' <summary>
        ''' This holds ten Integers, written by MC07_SetSpeedRate and read back by
        ''' MC07_ReadSpeedRate along with the ResolNo each call takes.
        ''' </summary>
        Dim FSpd As Integer
        Dim HighSpeed As Integer
        Dim LowSpeed As Integer
        Dim EndLowSpeed As Integer
        Dim SUArea As Integer
        Dim SDArea As Integer
        Dim SUH As Integer
        Dim SDH As Integer
        Dim URateNo As Integer
        Dim DRateNo As Integer
    End Structure

    Public Structure MC07_S_STATUS_DATA
        ''' <summary>
        ''' This has the same Short-then-Integer shape as MC07_S_COMMAND_DATA, so Data again sits at
        ''' offset 4. It has no arrays, which is why the unit status structures need not initialize
        ''' it.
        ''' </summary>
        Dim Status1 As Short
        Dim Data As Integer
    End Structure

    ''' <summary>
    ''' This and the following unit MCM structures cover only axes X, Y, Z and A, in that order,
    ''' with no B or C slots.
    ''' </summary>
    Public Structure MC07_S_UNIT_MCM_ERROR_STATUS
        Dim X As MC07_S_AXIS_MCM_ERROR_STATUS
        Dim Y As MC07_S_AXIS_MCM_ERROR_STATUS
        Dim Z As MC07_S_AXIS_MCM_ERROR_STATUS
        Dim A As MC07_S_AXIS_MCM_ERROR_STATUS
    End Structure

    Public Structure MC07_S_UNIT_MCM_INFO
        ''' <summary>
        ''' SheetNo comes before the axis records, so each axis Address follows it in layout order.
        ''' </summary>
        Dim SheetNo As Short
        Dim X As MC07_S_AXIS_MCM_INFO
        Dim Y As MC07_S_AXIS_MCM_INFO
        Dim Z As MC07_S_AXIS_MCM_INFO
        Dim A As MC07_S_AXIS_MCM_INFO
    End Structure
    Public Structure MC07_S_UNIT_MCM_SPEC
        Dim X As MC07_S_AXIS_MCM_SPEC
        Dim Y As MC07_S_AXIS_MCM_SPEC
        Dim Z As MC07_S_AXIS_MCM_SPEC
        Dim A As MC07_S_AXIS_MCM_SPEC
    End Structure
    Public Structure MC07_S_UNIT_MCM_START_DATA
        Dim X As MC07_S_AXIS_MCM_START_DATA
        Dim Y As MC07_S_AXIS_MCM_START_DATA
        Dim Z As MC07_S_AXIS_MCM_START_DATA
        Dim A As MC07_S_AXIS_MCM_START_DATA
    End Structure

    Public Structure MC07_S_UNIT_MCM_STATUS
        ''' <summary>
        ''' The two unit-wide status Shorts come first, then per-axis records, then four port
        ''' Shorts. The field order must be kept exactly as declared.
        ''' </summary>
        Dim McmStatus1 As Short
        Dim McmStatus2 As Short
        Dim X As MC07_S_AXIS_MCM_STATUS
        Dim Y As MC07_S_AXIS_MCM_STATUS
        Dim Z As MC07_S_AXIS_MCM_STATUS
        Dim A As MC07_S_AXIS_MCM_STATUS
        Dim Gpin As Short
        Dim Ctlp0in As Short
        Dim Exp0in As Short
        Dim Exp1in As Short
    End Structure
    ''' <summary>
    ''' This X/Y pair is the shared form for target, center, pass, absolute and incremental
    ''' positions in the interpolation calls.
    ''' </summary>
    Public Structure MC07_S_XY_POSITION
        Dim X As Integer
        Dim Y As Integer
    End Structure


    '----- Common control -----
    Declare Function MC07_Environment Lib "AL2A.dll" (ByVal BoardNo As Short, ByVal CommRate As Short, ByVal RetryCount As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Passing ErrStop ByVal still hands the native side a pointer to the array's elements. ByVal
    ''' only prevents the callee from replacing the array reference, and no element count is passed
    ''' with it.
    ''' </summary>
    Declare Function MC07_Environment2 Lib "AL2A.dll" (ByVal BoardNo As Short, ByVal CommRate As Short, ByVal RetryCount As Short, ByVal ErrStop() As MC07_S_ERR_STOP, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' psSlaveInfo must have had Initialize called, or its arrays are Nothing when the call is
    ''' marshalled.
    ''' </summary>
    Declare Function MC07_ReadSlaveInfo Lib "AL2A.dll" (ByVal BoardNo As Short, ByRef psSlaveInfo As MC07_S_SLAVE_INFO, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_ReadComStatus Lib "AL2A.dll" (ByVal BoardNo As Short, ByRef psComStatus As MC07_S_COM_STATUS, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_ErrCount Lib "AL2A.dll" (ByVal BoardNo As Short, ByRef pCount As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_ClrErrCount Lib "AL2A.dll" (ByVal BoardNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This takes only the board number, the same key MC07_Environment and MC07_Environment2 use.
    ''' </summary>
    Declare Function MC07_ClrEnvironment Lib "AL2A.dll" (ByVal BoardNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_StopCyclic Lib "AL2A.dll" (ByVal BoardNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Unit communication -----
    Declare Function MC07_UOpen Lib "AL2A.dll" (ByVal UnitNo As Short, ByRef phUnit As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This takes the Integer handle that MC07_UOpen returned through phUnit.
    ''' </summary>
    Declare Function MC07_UClose Lib "AL2A.dll" (ByVal hUnit As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' AxisSel here is a bitmask built from the MC07_SEL_ axis constants, not an MC07_X-style
    ''' index.
    ''' </summary>
    Declare Function MC07_UClrError Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' CommRate and IoBit take the MC07_EX_UNIT_ codes. The GEX functions below take the
    ''' MC07_GEX_UNIT_ codes, whose values overlap these.
    ''' </summary>
    Declare Function MC07_UWExUnitCommMode Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal CommRate As Short, ByVal RetryCount As Short, ByVal IoBit As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UWExUnitCommControl Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal ControlSel As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_URExUnitCommStatus Lib "AL2A.dll" (ByVal hUnit As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This reads back the same three settings that MC07_UWExUnitCommMode writes, each through a
    ''' separate ByRef Short.
    ''' </summary>
    Declare Function MC07_URExUnitCommMode Lib "AL2A.dll" (ByVal hUnit As Integer, ByRef pCommRate As Short, ByRef pRetryCount As Short, ByRef pIoBit As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UWGExUnitCommMode Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal CommRate As Short, ByVal RetryCount As Short, ByVal IoBit As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UWGExUnitCommControl Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal ControlSel As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_URGExUnitCommStatus Lib "AL2A.dll" (ByVal hUnit As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_URGExUnitCommMode Lib "AL2A.dll" (ByVal hUnit As Integer, ByRef pCommRate As Short, ByRef pRetryCount As Short, ByRef pIoBit As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Drive control command (Write command) -----
    Declare Function MC07_UWDriveIo Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByVal IoPortSel As Integer, ByRef psUnitCmd As MC07_S_UNIT_COMMAND, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' One call takes a command structure in and fills a status structure out. Both must be
    ''' initialized, since each contains a port structure with arrays.
    ''' </summary>
    Declare Function MC07_UWRDrive Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitCmd As MC07_S_UNIT_COMMAND, ByRef psUnitStatus As MC07_S_UNIT_STATUS, ByRef psResult As MC07_S_RESULT) As Boolean
    '----- Drive control command (Read command) -----
    Declare Function MC07_URStatus1Io Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByVal IoPortSel As Integer, ByRef psUnitStatus As MC07_S_UNIT_STATUS, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' The _6 variants take MC07_S_UNIT_STATUS_6, which is the only status structure with B and C
    ''' slots.
    ''' </summary>
    Declare Function MC07_URStatus1Io_6 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByVal IoPortSel As Integer, ByRef psUnitStatus As MC07_S_UNIT_STATUS_6, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_URStatus1PcntIo Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByVal IoPortSel As Integer, ByRef psUnitStatus As MC07_S_UNIT_STATUS, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_URStatus1PcntIo_6 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByVal IoPortSel As Integer, ByRef psUnitStatus As MC07_S_UNIT_STATUS_6, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- I/O control -----
    Declare Function MC07_UPortOut Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal IoPortSel As Integer, ByRef psOutPort As MC07_S_OUT_PORT, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UPortOrOut Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal IoPortSel As Integer, ByRef psOutPort As MC07_S_OUT_PORT, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UPortAndOut Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal IoPortSel As Integer, ByRef psOutPort As MC07_S_OUT_PORT, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' IoPortSel takes the input-side masks, in the upper 16 bits, and psInPort must be initialized
    ''' first.
    ''' </summary>
    Declare Function MC07_UPortIn Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal IoPortSel As Integer, ByRef psInPort As MC07_S_IN_PORT, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- MCode control -----
    Declare Function MC07_UReadMcmStatus Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmStatus As MC07_S_UNIT_MCM_STATUS, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UReadMcmErrorStatus Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmErrorStatus As MC07_S_UNIT_MCM_ERROR_STATUS, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Spec0 is a single unit-wide Short. Spec1 to Spec5 below are per-axis values passed through
    ''' MC07_S_UNIT_MCM_SPEC and chosen by AxisSel.
    ''' </summary>
    Declare Function MC07_USetMcmSpec0 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal Spec As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UGetMcmSpec0 Lib "AL2A.dll" (ByVal hUnit As Integer, ByRef pSpec As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_USetMcmSpec1 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UGetMcmSpec1 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_USetMcmSpec2 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UGetMcmSpec2 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_USetMcmSpec3 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UGetMcmSpec3 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_USetMcmSpec4 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UGetMcmSpec4 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_USetMcmSpec5 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UGetMcmSpec5 Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmSpec As MC07_S_UNIT_MCM_SPEC, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' The Byte array is passed ByVal as a pointer to its data, and no length parameter accompanies
    ''' it.
    ''' </summary>
    Declare Function MC07_UReleaseMcmSheetLock Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal SheetNo As Short, ByVal Password() As Byte, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UUploadMcmSheet Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal SheetNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UDownloadMcmSheet Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal SheetNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Here Axis is a single MC07_X..MC07_C index and not an AxisSel mask. Address selects the word
    ''' that psCmdData is written from, or read into for the Read variants.
    ''' </summary>
    Declare Function MC07_UWriteMcmRam Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal Axis As Short, ByVal Address As Integer, ByRef psCmdData As MC07_S_COMMAND_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UReadMcmRam Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal Axis As Short, ByVal Address As Integer, ByRef psCmdData As MC07_S_COMMAND_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UWriteMcmRamEx Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal Axis As Short, ByVal Address As Integer, ByRef psCmdData As MC07_S_COMMAND_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UReadMcmRamEx Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal Axis As Short, ByVal Address As Integer, ByRef psCmdData As MC07_S_COMMAND_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UReadMcmInfo Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmInfo As MC07_S_UNIT_MCM_INFO, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' WaitTime is a Short, so the largest value that can be passed is 32767.
    ''' </summary>
    Declare Function MC07_UWaitMcmReady Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByVal WaitTime As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UReadMcmWaitStatus Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef pWaitSts As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UBreakMcmWait Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' The per-axis start addresses are taken from MC07_S_UNIT_MCM_START_DATA for the axes whose
    ''' bits are set in AxisSel.
    ''' </summary>
    Declare Function MC07_UStartMcm Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psUnitMcmStartData As MC07_S_UNIT_MCM_START_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UPauseMcm Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_URestartMcm Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UFsstopMcm Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_USlstopMcm Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_UClrMcmError Lib "AL2A.dll" (ByVal hUnit As Integer, ByVal AxisSel As Integer, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Axis communication -----
    Declare Function MC07_BOpen Lib "AL2A.dll" (ByVal UnitNo As Short, ByVal Axis As Short, ByRef phDev As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This takes the hDev handle that MC07_BOpen returned through phDev.
    ''' </summary>
    Declare Function MC07_BClose Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_ClrError Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Drive control commmand (Write command) -----
    Declare Function MC07_BufWDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psCmdBuf As MC07_S_COMMAND_BUF, ByRef psDataBuf As MC07_S_DATA_BUF, ByVal Count As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' pData is ByRef, so the native side receives the address of the caller's Integer rather than
    ''' a copy of its value.
    ''' </summary>
    Declare Function MC07_LWDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Cmd As Short, ByRef pData As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_LWData Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' psData is the four-Short form; MC07_SetData can fill it from an Integer before this call.
    ''' </summary>
    Declare Function MC07_IWDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Cmd As Short, ByRef psData As MC07_S_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_IWData Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psData As MC07_S_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' The buffer of command/data pairs is passed ByVal as an array pointer, with Count supplied
    ''' separately from the array.
    ''' </summary>
    Declare Function MC07_LWDriveBuf Lib "AL2A.dll" (ByVal hDev As Integer, ByVal CmdDataBuf() As MC07_S_COMMAND_DATA, ByVal Count As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' These three calls pass a single Short by reference: a command word, then two data words.
    ''' </summary>
    Declare Function MC07_BWDriveCommand Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pCmd As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BWDriveData1 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BWDriveData2 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Drive control commmand (Read command) -----
    Declare Function MC07_AllRStatus Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psStsBuf As MC07_S_STATUS_BUF, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Each BRStatus call returns one Short status word through pStatus. MC07_AllRStatus returns a
    ''' 16-entry block instead.
    ''' </summary>
    Declare Function MC07_BRStatus1 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BRStatus2 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BRStatus3 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BRStatus4 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BRStatus5 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' The caller must allocate StatusBuf before the call, since only a pointer to its elements is
    ''' passed.
    ''' </summary>
    Declare Function MC07_BRStatusBuf Lib "AL2A.dll" (ByVal hDev As Integer, ByVal StatusBuf() As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_LRDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Integer, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Drive control command (Read command) -----
    Declare Function MC07_IRDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psData As MC07_S_DATA, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' These are the read-side counterparts of MC07_BWDriveData1 and MC07_BWDriveData2, with the
    ''' same ByRef Short shape.
    ''' </summary>
    Declare Function MC07_BRDriveData1 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BRDriveData2 Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    '----- Drive control command (Write/Read command) -----
    Declare Function MC07_LWRDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Cmd As Short, ByRef pWriteData As Integer, ByRef pReadData As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Unlike MC07_LWRDrive, this takes no write data, only Cmd and a ByRef read result.
    ''' </summary>
    Declare Function MC07_BWRDrive Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Cmd As Short, ByRef pReadData As Integer, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- IO control -----
    Declare Function MC07_WriteDeviceIo Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This mirrors MC07_WriteDeviceIo, with one Short passed by reference on the same hDev handle.
    ''' </summary>
    Declare Function MC07_ReadDeviceIo Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Other control -----
    Declare Function MC07_BRNopData Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Both waits take a Short WaitTime, limited to 32767. MC07_BIsWait and MC07_BBreakWait work on
    ''' the same hDev handle.
    ''' </summary>
    Declare Function MC07_BWaitDriveCommand Lib "AL2A.dll" (ByVal hDev As Integer, ByVal WaitTime As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BWaitComregNotFull Lib "AL2A.dll" (ByVal hDev As Integer, ByVal WaitTime As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BIsWait Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pWaitSts As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BBreakWait Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psResult As MC07_S_RESULT) As Boolean

    '---- Setting and Reading command of speed rate. -----
    Declare Function MC07_SetSpeedRate Lib "AL2A.dll" (ByVal hDev As Integer, ByVal ResolNo As Short, ByRef psSpeedRate As MC07_S_SPEED_RATE, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' ResolNo comes back by reference here, while MC07_SetSpeedRate takes it by value.
    ''' </summary>
    Declare Function MC07_ReadSpeedRate Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pResolNo As Short, ByRef psSpeedRate As MC07_S_SPEED_RATE, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- interrupt functions  -----
    Declare Function MC07_McIncStrCp Lib "AL2A.dll" (ByVal hDevX As Integer, ByVal hDevY As Integer, ByVal DrvSpec As Short, ByRef psTargetPosition As MC07_S_XY_POSITION, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This has the same parameter list as MC07_IncCirCp: two axis handles, a drive spec, a
    ''' direction code, a center position and a target position.
    ''' </summary>
    Declare Function MC07_McIncCirCp Lib "AL2A.dll" (ByVal hDevX As Integer, ByVal hDevY As Integer, ByVal DrvSpec As Short, ByVal Dir As Short, ByRef psCenterPosition As MC07_S_XY_POSITION, ByRef psTargetPosition As MC07_S_XY_POSITION, ByRef psResult As MC07_S_RESULT) As Boolean


    '----- Interpolation drive command -----
    '----- Interpolation drivece control command (Write command) -----
    Declare Function MC07_IncStrCp Lib "AL2A.dll" (ByVal hDevX As Integer, ByVal hDevY As Integer, ByVal DrvSpec As Short, ByRef psTargetPosition As MC07_S_XY_POSITION, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' hDevX and hDevY are the two axis handles from MC07_BOpen. Dir takes MC07_CW or MC07_CCW.
    ''' </summary>
    Declare Function MC07_IncCirCp Lib "AL2A.dll" (ByVal hDevX As Integer, ByVal hDevY As Integer, ByVal DrvSpec As Short, ByVal Dir As Short, ByRef psCenterPosition As MC07_S_XY_POSITION, ByRef psTargetPosition As MC07_S_XY_POSITION, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Interpolation drive control command (Read command) -----
    Declare Function MC07_GetCirShortPulse Lib "AL2A.dll" (ByVal Dir As Short, ByRef psCenterPosition As MC07_S_XY_POSITION, ByRef psTargetPosition As MC07_S_XY_POSITION, ByRef pShortPulse As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This takes no device handle. It works only from the pass and target positions and returns a
    ''' direction code and a center position.
    ''' </summary>
    Declare Function MC07_GetCirCenterPosition Lib "AL2A.dll" (ByRef psPassPosition As MC07_S_XY_POSITION, ByRef psTargetPosition As MC07_S_XY_POSITION, ByRef pDir As Short, ByRef psCenterPosition As MC07_S_XY_POSITION, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Read command of other unit control. -----
    Declare Function MC07_IncFromAbs Lib "AL2A.dll" (ByVal hDevX As Integer, ByVal hDevY As Integer, ByRef psAbsPosition As MC07_S_XY_POSITION, ByRef psIncPosition As MC07_S_XY_POSITION, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Other control -----
    Declare Function MC07_ReadOrgStatus Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pStatus As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Each Set call writes one part of the parameters that MC07_ReadOrgParam returns together in
    ''' MC07_S_ORG_PARAM.
    ''' </summary>
    Declare Function MC07_SetOrgSpec Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Spec As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_SetOrgMarginPulse Lib "AL2A.dll" (ByVal hDev As Integer, ByVal MarginPulse As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' All three delays are Shorts here, although MC07_S_ORG_PARAM stores them as Integers.
    ''' </summary>
    Declare Function MC07_SetOrgDelay Lib "AL2A.dll" (ByVal hDev As Integer, ByVal LimitDelay As Short, ByVal ScanDelay As Short, ByVal PulseDelay As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_SetOrgErrorPulse Lib "AL2A.dll" (ByVal hDev As Integer, ByVal CScanErrorPulse As Integer, ByVal PulseErrorPulse As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_SetOrgOffsetPulse Lib "AL2A.dll" (ByVal hDev As Integer, ByVal OffsetPulse As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_SetOrgPresetPulse Lib "AL2A.dll" (ByVal hDev As Integer, ByVal PresetPulse As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_ReadOrgParam Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psOrgParam As MC07_S_ORG_PARAM, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_ResetOrgFlag Lib "AL2A.dll" (ByVal hDev As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' OrgType takes one of the MC07_ORG values, which are not contiguous.
    ''' </summary>
    Declare Function MC07_Org Lib "AL2A.dll" (ByVal hDev As Integer, ByVal OrgType As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This is a Sub with no result structure. It converts the Integer Data into the four-Short
    ''' MC07_S_DATA passed by reference.
    ''' </summary>
    Declare Sub MC07_SetData Lib "AL2A.dll" (ByVal Data As Integer, ByRef psData As MC07_S_DATA)
    ''' <summary>
    ''' This returns the Integer directly, with no Boolean and no result structure.
    ''' </summary>
    Declare Function MC07_GetData Lib "AL2A.dll" (ByRef psData As MC07_S_DATA) As Integer
    Declare Function MC07_SetEabSpec Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Spec As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' The Get calls return through a ByRef Short the value their Set counterparts take by value.
    ''' </summary>
    Declare Function MC07_GetEabSpec Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pSpec As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_SetPulseDirSpec Lib "AL2A.dll" (ByVal hDev As Integer, ByVal Spec As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_GetPulseDirSpec Lib "AL2A.dll" (ByVal hDev As Integer, ByRef pSpec As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- Port control -----
    Declare Function MC07_BPortOpen Lib "AL2A.dll" (ByVal UnitNo As Short, ByVal IoPort As Short, ByRef phPort As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This takes the hPort handle that MC07_BPortOpen returned through phPort, not an hDev.
    ''' </summary>
    Declare Function MC07_BPortClose Lib "AL2A.dll" (ByVal hPort As Integer, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BPortOut Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BPortOrOut Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BPortAndOut Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BPortIn Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' SigNo selects a single signal on the port, and MC07_BSigIn returns that signal's state
    ''' through pData.
    ''' </summary>
    Declare Function MC07_BSigActiveOut Lib "AL2A.dll" (ByVal hPort As Integer, ByVal SigNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BSigNotActiveOut Lib "AL2A.dll" (ByVal hPort As Integer, ByVal SigNo As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BSigIn Lib "AL2A.dll" (ByVal hPort As Integer, ByVal SigNo As Short, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- latch control -----
    Declare Function MC07_BWLatchEdge Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' Each latch call passes one Short by reference on a port handle from MC07_BPortOpen.
    ''' </summary>
    Declare Function MC07_BRLatchEdge Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BWLatchClr Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    Declare Function MC07_BRLatchData Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- stop control -----
    Declare Function MC07_BPortStopOut Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean
    ''' <summary>
    ''' This is the input-side counterpart of MC07_BPortStopOut, with the same shape.
    ''' </summary>
    Declare Function MC07_BPortStopIn Lib "AL2A.dll" (ByVal hPort As Integer, ByRef pData As Short, ByRef psResult As MC07_S_RESULT) As Boolean

    '----- data convert -----
    Declare Function MC07_Unsigned16 Lib "AL2A.dll" (ByVal Data As Short) As UShort
    ''' <summary>
    ''' Status and data fields in this module are declared Short, so a word with bit 15 set reads as
    ''' negative in VB; &amp;H8000 seen as Short is -32768. These calls move between the signed and
    ''' unsigned 16- and 32-bit types.
    ''' </summary>
    Declare Function MC07_Signed16 Lib "AL2A.dll" (ByVal Data As UShort) As Short
    Declare Function MC07_Unsigned32 Lib "AL2A.dll" (ByVal Data As Integer) As UInteger
    Declare Function MC07_Signed32 Lib "AL2A.dll" (ByVal Data As UInteger) As Integer
End Module
