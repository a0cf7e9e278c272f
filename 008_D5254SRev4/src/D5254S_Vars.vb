' Defines one device's variables as typed objects grouped into input, configuration, debug and
' calibration sets. Each object is built from a number passed twice and a starting value. The
' outer class creates one instance of each set plus ConfigInit, so they all live as long as their
' D5254S_Vars object. Input values arrive through InputData.ReadFromSerial.
' ConfigInit.VarsInitialization writes zeros back into the configuration set reached through
' D5254S. In every set, 32-bit fields advance the number by two and 16-bit fields by one.
Imports System.IO
Imports CommonDll
Public Class D5254S_Vars

#Region "VARIABLES"
    ''' <summary>
    ''' Each set is created once with its owner, and nothing in this class replaces it later. Code
    ''' holding a set, or a field inside it, keeps seeing the same objects.
    ''' </summary>
    Friend InputInfo As InputData = New InputData
    Friend DebugInfo As DebugData = New DebugData
    Friend ConfigInfo As ConfigData = New ConfigData
    Friend CalibInfo As CalibData = New CalibData
    Friend Init As ConfigInit = New ConfigInit
#End Region

#Region "INPUT"
    Friend Class InputData

        ''' <summary>
        ''' IN_DATA and IN_CONV are 32-bit fields at 64 and 66, two apart, and the 16-bit IN_FAULT
        ''' follows at 68.
        ''' </summary>
        Friend IN_DATA As VarInt32 = New VarInt32(64, 64, 0)
        Friend IN_CONV As VarInt32 = New VarInt32(66, 66, 0)
        Friend IN_FAULT As VarUInt16 = New VarUInt16(68, 68, 0)

        ''' <summary>
        ''' Reads IN_DATA, then IN_CONV, then IN_FAULT, and returns False at the first read that
        ''' fails without attempting the rest. Fields read before the failure keep their new values,
        ''' so a False result can leave the set partly refreshed. True means all three reads
        ''' succeeded.
        ''' </summary>
        Friend Function ReadFromSerial() As Boolean

            If (IN_DATA.ReadFromSerial() = False) Then
                Return False
            End If

            If (IN_CONV.ReadFromSerial() = False) Then
                Return False
            End If

            If (IN_FAULT.ReadFromSerial() = False) Then
                Return False
            End If

            Return True
        End Function
        Friend Function WriteToSerial() As Boolean
            Return True

        End Function
        Friend Function ReadFromFile(ByVal br As BinaryReader) As Boolean
            Return True
        End Function

        Friend Function WriteToFile(ByVal bw As BinaryWriter) As Boolean
            Return True
        End Function
    End Class
#End Region

#Region "CONFIG"

    ''' <summary>
    ''' Configuration fields sit in numbered blocks: input settings from 101 to 112, output settings
    ''' from 160 to 171, and two alarm blocks starting at 240 and 256. Every field here starts at
    ''' zero except TAG.
    ''' </summary>
    Friend Class ConfigData
        '101
        Friend CONFIGURATOR As VarUInt16 = New VarUInt16(101, 101, 0) 'CONFIGURATOR DEFINE
        Friend IN_DOWN As VarInt32 = New VarInt32(102, 102, 0) 'DOWN SCALE
        Friend IN_UP As VarInt32 = New VarInt32(104, 104, 0) 'UP SCALE
        Friend INPUT_TYPE As VarUInt16 = New VarUInt16(106, 106, 0) 'INPUT TYPE
        Friend INPUT_CONV As VarUInt16 = New VarUInt16(107, 107, 0) 'INPUT CONVENTION
        Friend IN_FLT_SWITCH As VarUInt16 = New VarUInt16(108, 108, 0) 'INPUT FILTER SWITCH
        Friend IN_RANGE_LOW As VarInt32 = New VarInt32(109, 109, 0) 'INPUT LOW
        Friend IN_RANGE_HIGH As VarInt32 = New VarInt32(111, 111, 0) 'INPUT HIGH
        ''' <summary>
        ''' Output fields restart at 160 instead of continuing after IN_RANGE_HIGH at 111. The
        ''' 32-bit values advance 160, 162, 164, 166, 168, and the two 16-bit fields follow at 170
        ''' and 171.
        ''' </summary>
        Friend OUT_DOWN As VarInt32 = New VarInt32(160, 160, 0) 'OUTPUT DOWN
        Friend OUT_UP As VarInt32 = New VarInt32(162, 162, 0) 'OUTPUT UP
        Friend OUT_UNDER As VarInt32 = New VarInt32(164, 164, 0) 'OUTPUT UNDER
        Friend OUT_OVER As VarInt32 = New VarInt32(166, 166, 0) 'OUTPUT OVER
        Friend OUT_FLT As VarInt32 = New VarInt32(168, 168, 0) 'OUTPUT FALUT
        Friend OUT_FLT_MSK As VarUInt16 = New VarUInt16(170, 170, 0) 'OUTPUT FALUT MASK
        Friend OUT_SOURCE As VarUInt16 = New VarUInt16(171, 171, 0) 'OUTPUT SOURCE
        '240
        Friend ALR1_CFG As VarUInt16 = New VarUInt16(240, 240, 0) 'ALR1 CONFIG
        ''' <summary>
        ''' The first alarm block runs from 240 to 255. Eight 16-bit fields fill 240 to 247, then
        ''' four 32-bit thresholds take 248, 250, 252 and 254, so the last one ends just before the
        ''' second block at 256.
        ''' </summary>
        Friend ALR1_ACK_CFG As VarUInt16 = New VarUInt16(241, 241, 0) 'ALR1 CONFIG
        Friend ALR1_LOCK As VarUInt16 = New VarUInt16(242, 242, 0) 'ALR1 LOCK MASK
        Friend ALR1_FLT_CFG As VarUInt16 = New VarUInt16(243, 243, 0) 'ALR1 FAULT CONFIG
        Friend ALR1_FLT_MSK As VarUInt16 = New VarUInt16(244, 244, 0) 'ALR1 FAULT MASK
        Friend ALR1_CONTACT As VarUInt16 = New VarUInt16(245, 245, 0) 'ALR1 CONTACT TYPE
        Friend ALR1_DELAY_ON As VarUInt16 = New VarUInt16(246, 246, 0) 'DELAY ON
        Friend ALR1_DELAY_OFF As VarUInt16 = New VarUInt16(247, 247, 0) 'DELAY OFF
        Friend ALR1_THR_LOW As VarInt32 = New VarInt32(248, 248, 0) 'THR LOW
        Friend ALR1_THR_LOW_HYST As VarInt32 = New VarInt32(250, 250, 0) 'HYST LOW
        Friend ALR1_THR_HIGH As VarInt32 = New VarInt32(252, 252, 0) 'THR HIGH
        Friend ALR1_THR_HIGH_HYST As VarInt32 = New VarInt32(254, 254, 0) 'HYST HIGH
        '256
        Friend ALR2_CFG As VarUInt16 = New VarUInt16(256, 256, 0) 'ALR2 CONFIG
        ''' <summary>
        ''' The second alarm block repeats the first one's layout shifted by 16. For example,
        ''' ALR2_ACK_CFG is at 257 against 241, and ALR2_THR_HIGH_HYST is at 270 against 254.
        ''' </summary>
        Friend ALR2_ACK_CFG As VarUInt16 = New VarUInt16(257, 257, 0) 'ALR2 CONFIG
        Friend ALR2_LOCK As VarUInt16 = New VarUInt16(258, 258, 0) 'ALR2 LOCK MASK
        Friend ALR2_FLT_CFG As VarUInt16 = New VarUInt16(259, 259, 0) 'ALR2 FAULT CONFIG
        Friend ALR2_FLT_MSK As VarUInt16 = New VarUInt16(260, 260, 0) 'ALR2 FAULT MASK
        Friend ALR2_CONTACT As VarUInt16 = New VarUInt16(261, 261, 0) 'ALR2 CONTACT TYPE
        Friend ALR2_DELAY_ON As VarUInt16 = New VarUInt16(262, 262, 0) 'DELAY ON
        Friend ALR2_DELAY_OFF As VarUInt16 = New VarUInt16(263, 263, 0) 'DELAY OFF
        Friend ALR2_THR_LOW As VarInt32 = New VarInt32(264, 264, 0) 'THR LOW
        Friend ALR2_THR_LOW_HYST As VarInt32 = New VarInt32(266, 266, 0) 'HYST LOW
        Friend ALR2_THR_HIGH As VarInt32 = New VarInt32(268, 268, 0) 'THR HIGH
        Friend ALR2_THR_HIGH_HYST As VarInt32 = New VarInt32(270, 270, 0) 'HYST HIGH
        '548
        Friend TAG As VarTag = New VarTag(548, 548, "D5254S")
    End Class
#End Region

#Region "DEBUG"
    ''' <summary>
    ''' Debug fields run from 530 to 546, just below TAG at 548. VarsInitialization does not reset
    ''' them.
    ''' </summary>
    Friend Class DebugData
        '530
        Friend DBG_SWITCH As VarUInt16 = New VarUInt16(530, 530, 0) 'DBG SWITCH
        Friend MOD_ERROR_COUNT As VarUInt16 = New VarUInt16(531, 531, 0) 'MODULE ERROR COUNTER
        Friend HEAD_ERROR_COUNT As VarUInt16 = New VarUInt16(532, 532, 0) 'HEADER ERROR COUNT
        Friend IN_FORCE_SWITCH As VarUInt16 = New VarUInt16(533, 533, 0) 'FORCED INPUT SWITCH
        Friend IN_FORCED_VALUE As VarInt32 = New VarInt32(534, 534, 0) 'FORCED INPUT VALUE
        Friend OUT_FORCE_SWITCH As VarInt16 = New VarInt16(536, 536, 0) 'FORCED OUTPUT SWITCH
        Friend OUT_FORCED_VALUE As VarInt32 = New VarInt32(537, 537, 0) 'FORCED OUTPUT VALUE
        ''' <summary>
        ''' OUT_VIRTUAL_VALUE is 32-bit at 539, so the alarm force fields begin at 541, and each
        ''' alarm takes three consecutive 16-bit numbers.
        ''' </summary>
        Friend OUT_VIRTUAL_VALUE As VarInt32 = New VarInt32(539, 539, 0)
        Friend ALR1_FORCE_SWITCH As VarUInt16 = New VarUInt16(541, 541, 0)
        Friend ALR1_FORCED_STATE As VarUInt16 = New VarUInt16(542, 542, 0)
        Friend ALR1_VIRTUAL_STATE As VarUInt16 = New VarUInt16(543, 543, 0)
        Friend ALR2_FORCE_SWITCH As VarUInt16 = New VarUInt16(544, 544, 0)
        Friend ALR2_FORCED_STATE As VarUInt16 = New VarUInt16(545, 545, 0)
        Friend ALR2_VIRTUAL_STATE As VarUInt16 = New VarUInt16(546, 546, 0)

    End Class
#End Region

#Region "CALIBRATION"
    ''' <summary>
    ''' Three calibration groups of four 32-bit fields each, stepping by two: 336 to 342, 344 to 350
    ''' and 384 to 390. Each group holds a first and a second pair of MEAS and EXP values.
    ''' VarsInitialization does not touch them.
    ''' </summary>
    Friend Class CalibData
        Friend IN_I_FIRST_MEAS As VarInt32 = New VarInt32(336, 336, 0)
        Friend IN_I_FIRST_EXP As VarInt32 = New VarInt32(338, 338, 0)
        Friend IN_I_SECOND_MEAS As VarInt32 = New VarInt32(340, 340, 0)
        Friend IN_I_SECOND_EXP As VarInt32 = New VarInt32(342, 342, 0)

        Friend IN_VH_FIRST_MEAS As VarInt32 = New VarInt32(344, 344, 0)
        Friend IN_VH_FIRST_EXP As VarInt32 = New VarInt32(346, 346, 0)
        Friend IN_VH_SECOND_MEAS As VarInt32 = New VarInt32(348, 348, 0)
        Friend IN_VH_SECOND_EXP As VarInt32 = New VarInt32(350, 350, 0)

        Friend OUT_I_FIRST_MEAS As VarInt32 = New VarInt32(384, 384, 0)
        Friend OUT_I_FIRST_EXP As VarInt32 = New VarInt32(386, 386, 0)
        Friend OUT_I_SECOND_MEAS As VarInt32 = New VarInt32(388, 388, 0)
        Friend OUT_I_SECOND_EXP As VarInt32 = New VarInt32(390, 390, 0)
    End Class
#End Region

#Region "INITIALIZATION"
    Friend Class ConfigInit
        ''' <summary>
        ''' Sets the value of every configuration field to zero, going through D5254S.ConfigInfo
        ''' rather than the set created beside this ConfigInit, so it affects whatever D5254S refers
        ''' to. Input, debug and calibration values are left as they are. Only the in-memory values
        ''' change, since nothing here writes to the device.
        ''' </summary>
        Sub VarsInitialization()

            D5254S.ConfigInfo.CONFIGURATOR.value = 0
            D5254S.ConfigInfo.IN_DOWN.value = 0
            D5254S.ConfigInfo.IN_UP.value = 0
            D5254S.ConfigInfo.INPUT_TYPE.value = 0
            D5254S.ConfigInfo.INPUT_CONV.value = 0
            D5254S.ConfigInfo.IN_FLT_SWITCH.value = 0
            D5254S.ConfigInfo.IN_RANGE_LOW.value = 0
            D5254S.ConfigInfo.IN_RANGE_HIGH.value = 0
            D5254S.ConfigInfo.OUT_DOWN.value = 0
            D5254S.ConfigInfo.OUT_UP.value = 0
            D5254S.ConfigInfo.OUT_UNDER.value = 0
            D5254S.ConfigInfo.OUT_OVER.value = 0
            D5254S.ConfigInfo.OUT_FLT.value = 0
            D5254S.ConfigInfo.OUT_FLT_MSK.value = 0
            D5254S.ConfigInfo.OUT_SOURCE.value = 0

            D5254S.ConfigInfo.ALR1_CFG.value = 0
            D5254S.ConfigInfo.ALR1_ACK_CFG.value = 0
            D5254S.ConfigInfo.ALR1_LOCK.value = 0
            D5254S.ConfigInfo.ALR1_FLT_CFG.value = 0
            D5254S.ConfigInfo.ALR1_FLT_MSK.value = 0
            D5254S.ConfigInfo.ALR1_CONTACT.value = 0
            D5254S.ConfigInfo.ALR1_DELAY_ON.value = 0
            D5254S.ConfigInfo.ALR1_DELAY_OFF.value = 0
            D5254S.ConfigInfo.ALR1_THR_LOW.value = 0
            D5254S.ConfigInfo.ALR1_THR_LOW_HYST.value = 0
            D5254S.ConfigInfo.ALR1_THR_HIGH.value = 0
            D5254S.ConfigInfo.ALR1_THR_HIGH_HYST.value = 0

            D5254S.ConfigInfo.ALR2_CFG.value = 0
            D5254S.ConfigInfo.ALR2_ACK_CFG.value = 0
            D5254S.ConfigInfo.ALR2_LOCK.value = 0
            D5254S.ConfigInfo.ALR2_FLT_CFG.value = 0
            D5254S.ConfigInfo.ALR2_FLT_MSK.value = 0
            D5254S.ConfigInfo.ALR2_CONTACT.value = 0
            D5254S.ConfigInfo.ALR2_DELAY_ON.value = 0
            D5254S.ConfigInfo.ALR2_DELAY_OFF.value = 0
            D5254S.ConfigInfo.ALR2_THR_LOW.value = 0
            D5254S.ConfigInfo.ALR2_THR_LOW_HYST.value = 0
            D5254S.ConfigInfo.ALR2_THR_HIGH.value = 0
            D5254S.ConfigInfo.ALR2_THR_HIGH_HYST.value = 0
            ' TAG holds text, so it is reset to CStr(0), the one-character string "0", replacing
            ' its starting text D5254S rather than becoming empty.
            D5254S.ConfigInfo.TAG.value = CStr(0)

        End Sub
    End Class
#End Region

End Class
