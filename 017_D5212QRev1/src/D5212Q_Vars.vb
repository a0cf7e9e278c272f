' Holds the parameter sets of one device variant as typed variable objects from CommonDll: live
' input readings, configuration, debug and forcing values, and calibration points. A fifth helper
' restores the configuration defaults. Each variable is built with two equal numbers followed by
' an initial value. Within a block, the numbers advance by 2 after a VarInt32, by 1 after a
' VarUInt16 or VarInt16, and by 8 after a VarTag, so the fields cover a contiguous run with no
' overlap. Only the input set has a working serial read, which reads its fields in declaration
' order and stops at the first failure.
Imports CommonDll


''' <summary>
''' Each instance owns one copy of every set, created in its constructor. The sets are Friend
''' fields, so callers inside the assembly can read and replace them directly.
''' </summary>
Public Class D5212Q_Vars

    Friend InputInfo As InputData
    Friend DebugInfo As DebugData
    Friend ConfigInfo As ConfigData
    Friend CalibInfo As CalibData
    ''' <summary>
    ''' Holds no variables of its own. Its only routine writes through D5212Q.ConfigInfo, not
    ''' through the ConfigInfo field next to it.
    ''' </summary>
    Friend Init As ConfigInit

    ''' <summary>
    ''' Builds every set eagerly so none of the five Friend fields is Nothing once construction
    ''' finishes.
    ''' </summary>
    Sub New()
        MyBase.New()
        InputInfo = New InputData
        DebugInfo = New DebugData
        ConfigInfo = New ConfigData
        CalibInfo = New CalibData
        Init = New ConfigInit
    End Sub

#Region "Var Sets"
    ''' <summary>
    ''' Four 32-bit readings followed by four 16-bit fault words. Together they cover the numbers 64
    ''' to 75 with no gaps: 64–71 for the readings and 72–75 for the faults.
    ''' </summary>
    Friend Class InputData
        Friend IN1_DATA As VarInt32
        Friend IN2_DATA As VarInt32
        Friend IN3_DATA As VarInt32
        Friend IN4_DATA As VarInt32
        Friend IN1_FAULT As VarUInt16
        Friend IN2_FAULT As VarUInt16
        Friend IN3_FAULT As VarUInt16
        Friend IN4_FAULT As VarUInt16

        Sub New()
            ' IN1_DATA starts at 64 and, as a 32-bit value, also takes 65. That is why IN2_DATA
            ' starts at 66, and why IN4_DATA at 70 pushes IN1_FAULT to 72.
            IN1_DATA = New VarInt32(64, 64, 0)
            IN2_DATA = New VarInt32(66, 66, 0)
            IN3_DATA = New VarInt32(68, 68, 0)
            IN4_DATA = New VarInt32(70, 70, 0)
            IN1_FAULT = New VarUInt16(72, 72, 0)
            IN2_FAULT = New VarUInt16(73, 73, 0)
            IN3_FAULT = New VarUInt16(74, 74, 0)
            IN4_FAULT = New VarUInt16(75, 75, 0)
        End Sub

        ''' <summary>
        ''' Reads all eight variables in declaration order, data words first and then fault words.
        ''' It returns True only when every read succeeds. The ElseIf chain stops at the first
        ''' failure, so any later variable is not read on that call, and reads that already
        ''' succeeded are not rolled back by this method.
        ''' </summary>
        Friend Function ReadFromSerial() As Boolean

            ' With Not in front, a False from the variable's own read ends the whole call straight
            ' away.
            If Not IN1_DATA.ReadFromSerial() Then
                Return False
            ElseIf Not IN2_DATA.ReadFromSerial() Then
                Return False
            ElseIf Not IN3_DATA.ReadFromSerial() Then
                Return False
            ElseIf Not IN4_DATA.ReadFromSerial() Then
                Return False
            ElseIf Not IN1_FAULT.ReadFromSerial() Then
                Return False
            ElseIf Not IN2_FAULT.ReadFromSerial() Then
                Return False
            ElseIf Not IN3_FAULT.ReadFromSerial() Then
                Return False
            ElseIf Not IN4_FAULT.ReadFromSerial() Then
                Return False
            Else
                Return True
            End If
        End Function

        Friend Function WriteToSerial() As Boolean

            Return True
        End Function

        Friend Function ReadFromFile(ByVal br As IO.BinaryReader) As Boolean
            Return True
        End Function

        Friend Function WriteToFile(ByVal bw As IO.BinaryWriter) As Boolean
            Return True
        End Function
    End Class

    ''' <summary>
    ''' The configuration set has seven blocks. The first is a single CONFIGURATOR word. Next come
    ''' four input blocks of 9 numbers each: DOWN, UP, RANGE_LOW and RANGE_HIGH take two each, and
    ''' FLT_SWITCH takes one. Then four output blocks of 15 each: five 32-bit values and five 16-bit
    ''' words. A single FLT_BUS_CFG word follows, then one alarm block, then four tags.
    ''' </summary>
    Friend Class ConfigData
        Friend CONFIGURATOR As VarUInt16
        Friend IN1_DOWN As VarInt32
        Friend IN1_UP As VarInt32
        Friend IN1_FLT_SWITCH As VarUInt16
        Friend IN1_RANGE_LOW As VarInt32
        Friend IN1_RANGE_HIGH As VarInt32
        Friend IN2_DOWN As VarInt32
        Friend IN2_UP As VarInt32
        Friend IN2_FLT_SWITCH As VarUInt16
        Friend IN2_RANGE_LOW As VarInt32
        Friend IN2_RANGE_HIGH As VarInt32
        Friend IN3_DOWN As VarInt32
        Friend IN3_UP As VarInt32
        Friend IN3_FLT_SWITCH As VarUInt16
        Friend IN3_RANGE_LOW As VarInt32
        Friend IN3_RANGE_HIGH As VarInt32
        Friend IN4_DOWN As VarInt32
        Friend IN4_UP As VarInt32
        Friend IN4_FLT_SWITCH As VarUInt16
        Friend IN4_RANGE_LOW As VarInt32
        Friend IN4_RANGE_HIGH As VarInt32
        Friend OUT1_DOWN As VarInt32
        Friend OUT1_UP As VarInt32
        Friend OUT1_UNDER As VarInt32
        Friend OUT1_OVER As VarInt32
        Friend OUT1_FLT As VarInt32
        Friend OUT1_FLT_MSK As VarUInt16
        Friend OUT1_SOURCE As VarUInt16
        Friend OUT1_IN_MUX_A As VarUInt16
        Friend OUT1_IN_MUX_B As VarUInt16
        Friend OUT1_OP As VarUInt16
        Friend OUT2_DOWN As VarInt32
        Friend OUT2_UP As VarInt32
        Friend OUT2_UNDER As VarInt32
        Friend OUT2_OVER As VarInt32
        Friend OUT2_FLT As VarInt32
        Friend OUT2_FLT_MSK As VarUInt16
        Friend OUT2_SOURCE As VarUInt16
        Friend OUT2_IN_MUX_A As VarUInt16
        Friend OUT2_IN_MUX_B As VarUInt16
        Friend OUT2_OP As VarUInt16
        Friend OUT3_DOWN As VarInt32
        Friend OUT3_UP As VarInt32
        Friend OUT3_UNDER As VarInt32
        Friend OUT3_OVER As VarInt32
        Friend OUT3_FLT As VarInt32
        Friend OUT3_FLT_MSK As VarUInt16
        Friend OUT3_SOURCE As VarUInt16
        Friend OUT3_IN_MUX_A As VarUInt16
        Friend OUT3_IN_MUX_B As VarUInt16
        Friend OUT3_OP As VarUInt16
        Friend OUT4_DOWN As VarInt32
        Friend OUT4_UP As VarInt32
        Friend OUT4_UNDER As VarInt32
        Friend OUT4_OVER As VarInt32
        Friend OUT4_FLT As VarInt32
        Friend OUT4_FLT_MSK As VarUInt16
        Friend OUT4_SOURCE As VarUInt16
        Friend OUT4_IN_MUX_A As VarUInt16
        Friend OUT4_IN_MUX_B As VarUInt16
        Friend OUT4_OP As VarUInt16
        Friend FLT_BUS_CFG As VarUInt16
        Friend ALR1_CFG As VarUInt16
        Friend ALR1_ACK_CFG As VarUInt16
        Friend ALR1_LOCK As VarUInt16
        Friend ALR1_FLT_CFG As VarUInt16
        Friend ALR1_FLT_MSK As VarUInt16
        Friend ALR1_CONTACT As VarUInt16
        Friend ALR1_DELAY_ON As VarUInt16
        Friend ALR1_DELAY_OFF As VarUInt16
        Friend ALR1_THR_LOW As VarInt32
        Friend ALR1_THR_LOW_HYST As VarInt32
        Friend ALR1_THR_HIGH As VarInt32
        Friend ALR1_THR_HIGH_HYST As VarInt32
        Friend ALR1_IN_MUX_A As VarUInt16
        Friend ALR1_IN_MUX_B As VarUInt16
        Friend ALR1_OP As VarUInt16
        ''' <summary>
        ''' The tag variables are initialized with a string instead of a number. Their starting
        ''' numbers are 8 apart.
        ''' </summary>
        Friend TAG1 As VarTag
        Friend TAG2 As VarTag
        Friend TAG3 As VarTag
        Friend TAG4 As VarTag

        ''' <summary>
        ''' Each initial value given here (0, or "ChannelN" for tags) matches what
        ''' ConfigInit.VarsInitialization assigns later. Keep the two in step when changing a
        ''' default.
        ''' </summary>
        Sub New()
            CONFIGURATOR = New VarUInt16(101, 101, 0)
            ' Input 1 spans 102–110: DOWN 102–103, UP 104–105, FLT_SWITCH 106, RANGE_LOW 107–108,
            ' RANGE_HIGH 109–110. That places IN2_DOWN at 111 and IN4_RANGE_HIGH at 136–137.
            IN1_DOWN = New VarInt32(102, 102, 0)
            IN1_UP = New VarInt32(104, 104, 0)
            IN1_FLT_SWITCH = New VarUInt16(106, 106, 0)
            IN1_RANGE_LOW = New VarInt32(107, 107, 0)
            IN1_RANGE_HIGH = New VarInt32(109, 109, 0)
            IN2_DOWN = New VarInt32(111, 111, 0)
            IN2_UP = New VarInt32(113, 113, 0)
            IN2_FLT_SWITCH = New VarUInt16(115, 115, 0)
            IN2_RANGE_LOW = New VarInt32(116, 116, 0)
            IN2_RANGE_HIGH = New VarInt32(118, 118, 0)
            IN3_DOWN = New VarInt32(120, 120, 0)
            IN3_UP = New VarInt32(122, 122, 0)
            IN3_FLT_SWITCH = New VarUInt16(124, 124, 0)
            IN3_RANGE_LOW = New VarInt32(125, 125, 0)
            IN3_RANGE_HIGH = New VarInt32(127, 127, 0)
            IN4_DOWN = New VarInt32(129, 129, 0)
            IN4_UP = New VarInt32(131, 131, 0)
            IN4_FLT_SWITCH = New VarUInt16(133, 133, 0)
            IN4_RANGE_LOW = New VarInt32(134, 134, 0)
            IN4_RANGE_HIGH = New VarInt32(136, 136, 0)
            ' The output blocks start at 160, leaving 138–159 unassigned. Each block is 15 numbers
            ' long, so the blocks start at 160, 175, 190 and 205. OUT4_OP ends the last block at
            ' 219.
            OUT1_DOWN = New VarInt32(160, 160, 0)
            OUT1_UP = New VarInt32(162, 162, 0)
            OUT1_UNDER = New VarInt32(164, 164, 0)
            OUT1_OVER = New VarInt32(166, 166, 0)
            OUT1_FLT = New VarInt32(168, 168, 0)
            OUT1_FLT_MSK = New VarUInt16(170, 170, 0)
            OUT1_SOURCE = New VarUInt16(171, 171, 0)
            OUT1_IN_MUX_A = New VarUInt16(172, 172, 0)
            OUT1_IN_MUX_B = New VarUInt16(173, 173, 0)
            OUT1_OP = New VarUInt16(174, 174, 0)
            OUT2_DOWN = New VarInt32(175, 175, 0)
            OUT2_UP = New VarInt32(177, 177, 0)
            OUT2_UNDER = New VarInt32(179, 179, 0)
            OUT2_OVER = New VarInt32(181, 181, 0)
            OUT2_FLT = New VarInt32(183, 183, 0)
            OUT2_FLT_MSK = New VarUInt16(185, 185, 0)
            OUT2_SOURCE = New VarUInt16(186, 186, 0)
            OUT2_IN_MUX_A = New VarUInt16(187, 187, 0)
            OUT2_IN_MUX_B = New VarUInt16(188, 188, 0)
            OUT2_OP = New VarUInt16(189, 189, 0)
            OUT3_DOWN = New VarInt32(190, 190, 0)
            OUT3_UP = New VarInt32(192, 192, 0)
            OUT3_UNDER = New VarInt32(194, 194, 0)
            OUT3_OVER = New VarInt32(196, 196, 0)
            OUT3_FLT = New VarInt32(198, 198, 0)
            OUT3_FLT_MSK = New VarUInt16(200, 200, 0)
            OUT3_SOURCE = New VarUInt16(201, 201, 0)
            OUT3_IN_MUX_A = New VarUInt16(202, 202, 0)
            OUT3_IN_MUX_B = New VarUInt16(203, 203, 0)
            OUT3_OP = New VarUInt16(204, 204, 0)
            OUT4_DOWN = New VarInt32(205, 205, 0)
            OUT4_UP = New VarInt32(207, 207, 0)
            OUT4_UNDER = New VarInt32(209, 209, 0)
            OUT4_OVER = New VarInt32(211, 211, 0)
            OUT4_FLT = New VarInt32(213, 213, 0)
            OUT4_FLT_MSK = New VarUInt16(215, 215, 0)
            OUT4_SOURCE = New VarUInt16(216, 216, 0)
            OUT4_IN_MUX_A = New VarUInt16(217, 217, 0)
            OUT4_IN_MUX_B = New VarUInt16(218, 218, 0)
            OUT4_OP = New VarUInt16(219, 219, 0)
            ' FLT_BUS_CFG sits directly after OUT4_OP. It is the only configuration word between
            ' the output blocks and the alarm block.
            FLT_BUS_CFG = New VarUInt16(220, 220, 0)
            ' The alarm block starts at 240. It has eight 16-bit words (240–247), then four 32-bit
            ' thresholds (248–255), then three 16-bit words (256–258).
            ALR1_CFG = New VarUInt16(240, 240, 0)
            ALR1_ACK_CFG = New VarUInt16(241, 241, 0)
            ALR1_LOCK = New VarUInt16(242, 242, 0)
            ALR1_FLT_CFG = New VarUInt16(243, 243, 0)
            ALR1_FLT_MSK = New VarUInt16(244, 244, 0)
            ALR1_CONTACT = New VarUInt16(245, 245, 0)
            ALR1_DELAY_ON = New VarUInt16(246, 246, 0)
            ALR1_DELAY_OFF = New VarUInt16(247, 247, 0)
            ALR1_THR_LOW = New VarInt32(248, 248, 0)
            ALR1_THR_LOW_HYST = New VarInt32(250, 250, 0)
            ALR1_THR_HIGH = New VarInt32(252, 252, 0)
            ALR1_THR_HIGH_HYST = New VarInt32(254, 254, 0)
            ALR1_IN_MUX_A = New VarUInt16(256, 256, 0)
            ALR1_IN_MUX_B = New VarUInt16(257, 257, 0)
            ALR1_OP = New VarUInt16(258, 258, 0)
            ' Tags start at 600 and are spaced 8 apart, so each one owns the numbers up to the
            ' next tag's start.
            TAG1 = New VarTag(600, 600, "Channel1")
            TAG2 = New VarTag(608, 608, "Channel2")
            TAG3 = New VarTag(616, 616, "Channel3")
            TAG4 = New VarTag(624, 624, "Channel4")

        End Sub
    End Class

    ''' <summary>
    ''' Debug and forcing values cover 530–567. Three 16-bit counters and switches come first. Then
    ''' each of the four inputs gets 3 numbers: a switch plus a 32-bit forced value. Each of the
    ''' four outputs gets 5 numbers: a switch, a forced value and a virtual value. The alarm takes
    ''' the last three words.
    ''' </summary>
    Friend Class DebugData
        Friend DBG_SWITCH As VarUInt16
        Friend MOD_ERROR_COUNT As VarUInt16
        Friend HEAD_ERROR_COUNT As VarUInt16
        Friend IN1_FORCE_SWITCH As VarUInt16
        Friend IN1_FORCED_VALUE As VarInt32
        Friend IN2_FORCE_SWITCH As VarUInt16
        Friend IN2_FORCED_VALUE As VarInt32
        Friend IN3_FORCE_SWITCH As VarUInt16
        Friend IN3_FORCED_VALUE As VarInt32
        Friend IN4_FORCE_SWITCH As VarUInt16
        Friend IN4_FORCED_VALUE As VarInt32
        ''' <summary>
        ''' The output force switches are signed 16-bit variables, while the input and alarm
        ''' switches are unsigned. Code that compares or assigns them must use the matching type.
        ''' </summary>
        Friend OUT1_FORCE_SWITCH As VarInt16
        Friend OUT1_FORCED_VALUE As VarInt32
        Friend OUT1_VIRTUAL_VALUE As VarInt32
        Friend OUT2_FORCE_SWITCH As VarInt16
        Friend OUT2_FORCED_VALUE As VarInt32
        Friend OUT2_VIRTUAL_VALUE As VarInt32
        Friend OUT3_FORCE_SWITCH As VarInt16
        Friend OUT3_FORCED_VALUE As VarInt32
        Friend OUT3_VIRTUAL_VALUE As VarInt32
        Friend OUT4_FORCE_SWITCH As VarInt16
        Friend OUT4_FORCED_VALUE As VarInt32
        Friend OUT4_VIRTUAL_VALUE As VarInt32
        Friend ALR1_FORCE_SWITCH As VarUInt16
        Friend ALR1_FORCED_STATE As VarUInt16
        Friend ALR1_VIRTUAL_STATE As VarUInt16
        ''' <summary>
        ''' The input pairs start at 533, 536, 539 and 542. The output triples start at 545, 550,
        ''' 555 and 560, so ALR1_FORCE_SWITCH lands at 565.
        ''' </summary>
        Sub New()
            DBG_SWITCH = New VarUInt16(530, 530, 0)
            MOD_ERROR_COUNT = New VarUInt16(531, 531, 0)
            HEAD_ERROR_COUNT = New VarUInt16(532, 532, 0)
            IN1_FORCE_SWITCH = New VarUInt16(533, 533, 0)
            IN1_FORCED_VALUE = New VarInt32(534, 534, 0)
            IN2_FORCE_SWITCH = New VarUInt16(536, 536, 0)
            IN2_FORCED_VALUE = New VarInt32(537, 537, 0)
            IN3_FORCE_SWITCH = New VarUInt16(539, 539, 0)
            IN3_FORCED_VALUE = New VarInt32(540, 540, 0)
            IN4_FORCE_SWITCH = New VarUInt16(542, 542, 0)
            IN4_FORCED_VALUE = New VarInt32(543, 543, 0)
            ' OUT1 takes 545 for its switch, 546–547 for the forced value and 548–549 for the
            ' virtual value.
            OUT1_FORCE_SWITCH = New VarInt16(545, 545, 0)
            OUT1_FORCED_VALUE = New VarInt32(546, 546, 0)
            OUT1_VIRTUAL_VALUE = New VarInt32(548, 548, 0)
            OUT2_FORCE_SWITCH = New VarInt16(550, 550, 0)
            OUT2_FORCED_VALUE = New VarInt32(551, 551, 0)
            OUT2_VIRTUAL_VALUE = New VarInt32(553, 553, 0)
            OUT3_FORCE_SWITCH = New VarInt16(555, 555, 0)
            OUT3_FORCED_VALUE = New VarInt32(556, 556, 0)
            OUT3_VIRTUAL_VALUE = New VarInt32(558, 558, 0)
            OUT4_FORCE_SWITCH = New VarInt16(560, 560, 0)
            OUT4_FORCED_VALUE = New VarInt32(561, 561, 0)
            OUT4_VIRTUAL_VALUE = New VarInt32(563, 563, 0)
            ALR1_FORCE_SWITCH = New VarUInt16(565, 565, 0)
            ALR1_FORCED_STATE = New VarUInt16(566, 566, 0)
            ALR1_VIRTUAL_STATE = New VarUInt16(567, 567, 0)
        End Sub
    End Class

    ''' <summary>
    ''' Every channel has four 32-bit values, which are two measured/expected pairs. Each channel
    ''' therefore spans 8 numbers.
    ''' </summary>
    Friend Class CalibData
        Friend IN1_FIRST_MEAS As VarInt32
        Friend IN1_FIRST_EXP As VarInt32
        Friend IN1_SECOND_MEAS As VarInt32
        Friend IN1_SECOND_EXP As VarInt32
        Friend IN2_FIRST_MEAS As VarInt32
        Friend IN2_FIRST_EXP As VarInt32
        Friend IN2_SECOND_MEAS As VarInt32
        Friend IN2_SECOND_EXP As VarInt32
        Friend IN3_FIRST_MEAS As VarInt32
        Friend IN3_FIRST_EXP As VarInt32
        Friend IN3_SECOND_MEAS As VarInt32
        Friend IN3_SECOND_EXP As VarInt32
        Friend IN4_FIRST_MEAS As VarInt32
        Friend IN4_FIRST_EXP As VarInt32
        Friend IN4_SECOND_MEAS As VarInt32
        Friend IN4_SECOND_EXP As VarInt32
        Friend OUT1_FIRST_MEAS As VarInt32
        Friend OUT1_FIRST_EXP As VarInt32
        Friend OUT1_SECOND_MEAS As VarInt32
        Friend OUT1_SECOND_EXP As VarInt32
        Friend OUT2_FIRST_MEAS As VarInt32
        Friend OUT2_FIRST_EXP As VarInt32
        Friend OUT2_SECOND_MEAS As VarInt32
        Friend OUT2_SECOND_EXP As VarInt32
        Friend OUT3_FIRST_MEAS As VarInt32
        Friend OUT3_FIRST_EXP As VarInt32
        Friend OUT3_SECOND_MEAS As VarInt32
        Friend OUT3_SECOND_EXP As VarInt32
        Friend OUT4_FIRST_MEAS As VarInt32
        Friend OUT4_FIRST_EXP As VarInt32
        Friend OUT4_SECOND_MEAS As VarInt32
        Friend OUT4_SECOND_EXP As VarInt32
        ''' <summary>
        ''' The inputs occupy 336–367 and the outputs 384–415. Nothing in this set uses the numbers
        ''' 368–383.
        ''' </summary>
        Sub New()
            ' IN1 takes 336–343 (FIRST_MEAS, FIRST_EXP, SECOND_MEAS and SECOND_EXP, two numbers
            ' each). Each following input block starts 8 higher, so IN4 begins at 360.
            IN1_FIRST_MEAS = New VarInt32(336, 336, 0)
            IN1_FIRST_EXP = New VarInt32(338, 338, 0)
            IN1_SECOND_MEAS = New VarInt32(340, 340, 0)
            IN1_SECOND_EXP = New VarInt32(342, 342, 0)
            IN2_FIRST_MEAS = New VarInt32(344, 344, 0)
            IN2_FIRST_EXP = New VarInt32(346, 346, 0)
            IN2_SECOND_MEAS = New VarInt32(348, 348, 0)
            IN2_SECOND_EXP = New VarInt32(350, 350, 0)
            IN3_FIRST_MEAS = New VarInt32(352, 352, 0)
            IN3_FIRST_EXP = New VarInt32(354, 354, 0)
            IN3_SECOND_MEAS = New VarInt32(356, 356, 0)
            IN3_SECOND_EXP = New VarInt32(358, 358, 0)
            IN4_FIRST_MEAS = New VarInt32(360, 360, 0)
            IN4_FIRST_EXP = New VarInt32(362, 362, 0)
            IN4_SECOND_MEAS = New VarInt32(364, 364, 0)
            IN4_SECOND_EXP = New VarInt32(366, 366, 0)
            ' Outputs restart at 384 instead of following on from IN4_SECOND_EXP at 366–367. From
            ' there they use the same 8-number stride: 384, 392, 400 and 408.
            OUT1_FIRST_MEAS = New VarInt32(384, 384, 0)
            OUT1_FIRST_EXP = New VarInt32(386, 386, 0)
            OUT1_SECOND_MEAS = New VarInt32(388, 388, 0)
            OUT1_SECOND_EXP = New VarInt32(390, 390, 0)
            OUT2_FIRST_MEAS = New VarInt32(392, 392, 0)
            OUT2_FIRST_EXP = New VarInt32(394, 394, 0)
            OUT2_SECOND_MEAS = New VarInt32(396, 396, 0)
            OUT2_SECOND_EXP = New VarInt32(398, 398, 0)
            OUT3_FIRST_MEAS = New VarInt32(400, 400, 0)
            OUT3_FIRST_EXP = New VarInt32(402, 402, 0)
            OUT3_SECOND_MEAS = New VarInt32(404, 404, 0)
            OUT3_SECOND_EXP = New VarInt32(406, 406, 0)
            OUT4_FIRST_MEAS = New VarInt32(408, 408, 0)
            OUT4_FIRST_EXP = New VarInt32(410, 410, 0)
            OUT4_SECOND_MEAS = New VarInt32(412, 412, 0)
            OUT4_SECOND_EXP = New VarInt32(414, 414, 0)
        End Sub
    End Class

    ''' <summary>
    ''' Has no state of its own. The empty constructor only lets D5212Q_Vars create it alongside the
    ''' data sets.
    ''' </summary>
    Friend Class ConfigInit
        Sub New()

        End Sub

        ''' <summary>
        ''' Assigns a value to every field of the configuration set reached through
        ''' D5212Q.ConfigInfo, in declaration order. Numeric fields get 0 and the tags get their
        ''' channel names, matching the constructor arguments of ConfigData. It writes only through
        ''' each variable's value member and leaves the numbering given at construction alone. The
        ''' input, debug and calibration sets are not touched.
        ''' </summary>
        Public Sub VarsInitialization()
            ' This goes through D5212Q rather than an instance reference. The ConfigInfo changed
            ' here is the one D5212Q exposes, which need not be the one in the D5212Q_Vars object
            ' holding this ConfigInit.
            D5212Q.ConfigInfo.CONFIGURATOR.value = 0
            D5212Q.ConfigInfo.IN1_DOWN.value = 0
            D5212Q.ConfigInfo.IN1_UP.value = 0
            D5212Q.ConfigInfo.IN1_FLT_SWITCH.value = 0
            D5212Q.ConfigInfo.IN1_RANGE_LOW.value = 0
            D5212Q.ConfigInfo.IN1_RANGE_HIGH.value = 0
            D5212Q.ConfigInfo.IN2_DOWN.value = 0
            D5212Q.ConfigInfo.IN2_UP.value = 0
            D5212Q.ConfigInfo.IN2_FLT_SWITCH.value = 0
            D5212Q.ConfigInfo.IN2_RANGE_LOW.value = 0
            D5212Q.ConfigInfo.IN2_RANGE_HIGH.value = 0
            D5212Q.ConfigInfo.IN3_DOWN.value = 0
            D5212Q.ConfigInfo.IN3_UP.value = 0
            D5212Q.ConfigInfo.IN3_FLT_SWITCH.value = 0
            D5212Q.ConfigInfo.IN3_RANGE_LOW.value = 0
            D5212Q.ConfigInfo.IN3_RANGE_HIGH.value = 0
            D5212Q.ConfigInfo.IN4_DOWN.value = 0
            D5212Q.ConfigInfo.IN4_UP.value = 0
            D5212Q.ConfigInfo.IN4_FLT_SWITCH.value = 0
            D5212Q.ConfigInfo.IN4_RANGE_LOW.value = 0
            D5212Q.ConfigInfo.IN4_RANGE_HIGH.value = 0
            D5212Q.ConfigInfo.OUT1_DOWN.value = 0
            D5212Q.ConfigInfo.OUT1_UP.value = 0
            D5212Q.ConfigInfo.OUT1_UNDER.value = 0
            D5212Q.ConfigInfo.OUT1_OVER.value = 0
            D5212Q.ConfigInfo.OUT1_FLT.value = 0
            D5212Q.ConfigInfo.OUT1_FLT_MSK.value = 0
            D5212Q.ConfigInfo.OUT1_SOURCE.value = 0
            D5212Q.ConfigInfo.OUT1_IN_MUX_A.value = 0
            D5212Q.ConfigInfo.OUT1_IN_MUX_B.value = 0
            D5212Q.ConfigInfo.OUT1_OP.value = 0
            D5212Q.ConfigInfo.OUT2_DOWN.value = 0
            D5212Q.ConfigInfo.OUT2_UP.value = 0
            D5212Q.ConfigInfo.OUT2_UNDER.value = 0
            D5212Q.ConfigInfo.OUT2_OVER.value = 0
            D5212Q.ConfigInfo.OUT2_FLT.value = 0
            D5212Q.ConfigInfo.OUT2_FLT_MSK.value = 0
            D5212Q.ConfigInfo.OUT2_SOURCE.value = 0
            D5212Q.ConfigInfo.OUT2_IN_MUX_A.value = 0
            D5212Q.ConfigInfo.OUT2_IN_MUX_B.value = 0
            D5212Q.ConfigInfo.OUT2_OP.value = 0
            D5212Q.ConfigInfo.OUT3_DOWN.value = 0
            D5212Q.ConfigInfo.OUT3_UP.value = 0
            D5212Q.ConfigInfo.OUT3_UNDER.value = 0
            D5212Q.ConfigInfo.OUT3_OVER.value = 0
            D5212Q.ConfigInfo.OUT3_FLT.value = 0
            D5212Q.ConfigInfo.OUT3_FLT_MSK.value = 0
            D5212Q.ConfigInfo.OUT3_SOURCE.value = 0
            D5212Q.ConfigInfo.OUT3_IN_MUX_A.value = 0
            D5212Q.ConfigInfo.OUT3_IN_MUX_B.value = 0
            D5212Q.ConfigInfo.OUT3_OP.value = 0
            D5212Q.ConfigInfo.OUT4_DOWN.value = 0
            D5212Q.ConfigInfo.OUT4_UP.value = 0
            D5212Q.ConfigInfo.OUT4_UNDER.value = 0
            D5212Q.ConfigInfo.OUT4_OVER.value = 0
            D5212Q.ConfigInfo.OUT4_FLT.value = 0
            D5212Q.ConfigInfo.OUT4_FLT_MSK.value = 0
            D5212Q.ConfigInfo.OUT4_SOURCE.value = 0
            D5212Q.ConfigInfo.OUT4_IN_MUX_A.value = 0
            D5212Q.ConfigInfo.OUT4_IN_MUX_B.value = 0
            D5212Q.ConfigInfo.OUT4_OP.value = 0
            D5212Q.ConfigInfo.FLT_BUS_CFG.value = 0
            D5212Q.ConfigInfo.ALR1_CFG.value = 0
            D5212Q.ConfigInfo.ALR1_ACK_CFG.value = 0
            D5212Q.ConfigInfo.ALR1_LOCK.value = 0
            D5212Q.ConfigInfo.ALR1_FLT_CFG.value = 0
            D5212Q.ConfigInfo.ALR1_FLT_MSK.value = 0
            D5212Q.ConfigInfo.ALR1_CONTACT.value = 0
            D5212Q.ConfigInfo.ALR1_DELAY_ON.value = 0
            D5212Q.ConfigInfo.ALR1_DELAY_OFF.value = 0
            D5212Q.ConfigInfo.ALR1_THR_LOW.value = 0
            D5212Q.ConfigInfo.ALR1_THR_LOW_HYST.value = 0
            D5212Q.ConfigInfo.ALR1_THR_HIGH.value = 0
            D5212Q.ConfigInfo.ALR1_THR_HIGH_HYST.value = 0
            D5212Q.ConfigInfo.ALR1_IN_MUX_A.value = 0
            D5212Q.ConfigInfo.ALR1_IN_MUX_B.value = 0
            D5212Q.ConfigInfo.ALR1_OP.value = 0
            ' Each tag gets back the same "ChannelN" string it was constructed with, so running
            ' this routine undoes any renaming of the four tags.
            D5212Q.ConfigInfo.TAG1.value = "Channel1"
            D5212Q.ConfigInfo.TAG2.value = "Channel2"
            D5212Q.ConfigInfo.TAG3.value = "Channel3"
            D5212Q.ConfigInfo.TAG4.value = "Channel4"

        End Sub

    End Class

#End Region

End Class
