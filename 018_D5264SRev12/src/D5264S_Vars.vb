''' <summary>
''' The D5264S and D5263S modules over the ASCII link (this part's Pnl_5264_Rev1_2 and 014's
''' D5263S panel): the register sets of 003's Modbus D5264S_Vars, by the same names, at serial
''' codes. The first commit gives no serial code of these two models; each value takes the code of
''' its twin on the D5254S, the single-channel ASCII model (008's D5254S_Vars): input 64, 66;
''' configuration 101 to 111; output 160 to 171; alarm 240 to 254; calibration 336 to 342 and 384
''' to 390; debug 530 to 543; tag 548; commands at 464. In_Speed has no twin there: it takes 107,
''' the D5254S input-conversion code. A set is read, written and saved in the order it declares
''' its values, which is the order of 014's D5263S panel.
''' </summary>
Public Class D5264S_Vars
    Public ConfigInfo As New ConfigData
    Public CalibInfo As New CalibData
    Public DebugInfo As New DebugData
    Public InputInfo As New InputData
    Public EepromStore As New ModuleStore

    Public Class ConfigData
        Public In_Speed As New VarUInt16(107, 107, 0)
        Public In_Min_Range As New VarInt32(109, 109, 0)
        Public In_Max_Range As New VarInt32(111, 111, 0)
        Public In_Down_Scale As New VarInt32(102, 102, 0)
        Public In_Up_Scale As New VarInt32(104, 104, 0)
        Public Output_Down_Scale As New VarInt32(160, 160, 0)
        Public Output_Up_Scale As New VarInt32(162, 162, 0)
        Public Output_Under_Range As New VarInt32(164, 164, 0)
        Public Output_Over_Range As New VarInt32(166, 166, 0)
        Public Output_Fault As New VarInt32(168, 168, 0)
        Public Output_Flt_Mask As New VarUInt16(170, 170, 0)
        Public Output_Source_Switch As New VarUInt16(171, 171, 0)
        Public Alr_Cfg As New VarUInt16(240, 240, 0)
        Public Alr_Lock As New VarUInt16(242, 242, 0)
        Public Alr_Flt_Cfg As New VarUInt16(243, 243, 0)
        Public Alr_Flt_Msk As New VarUInt16(244, 244, 0)
        Public Alr_Contact As New VarUInt16(245, 245, 0)
        Public Alr_Delay_ON As New VarUInt16(246, 246, 0)
        Public Alr_Delay_OFF As New VarUInt16(247, 247, 0)
        Public Alr_Thr_Low As New VarInt32(248, 248, 0)
        Public Alr_Thr_Low_Hyst As New VarInt32(250, 250, 0)
        Public Alr_Thr_High As New VarInt32(252, 252, 0)
        Public Alr_Thr_High_Hyst As New VarInt32(254, 254, 0)
        Public Tag As New VarTag(548, 548, "")
        Public Configurator As New VarUInt16(101, 101, 0)

        Public Function Read() As Boolean
            Return ForEachVar(Me, "ReadFromSerial")
        End Function
        Public Function Write() As Boolean
            Return ForEachVar(Me, "WriteToSerial")
        End Function
    End Class

    Public Class CalibData
        Public Out_First_Exp As New VarInt32(386, 386, 0)
        Public Out_First_Meas As New VarInt32(384, 384, 0)
        Public Out_Second_Exp As New VarInt32(390, 390, 0)
        Public Out_Second_Meas As New VarInt32(388, 388, 0)
        Public In_First_Exp As New VarInt32(338, 338, 0)
        Public In_First_Meas As New VarInt32(336, 336, 0)
        Public In_Second_Exp As New VarInt32(342, 342, 0)
        Public In_Second_Meas As New VarInt32(340, 340, 0)

        Public Function Read() As Boolean
            Return ForEachVar(Me, "ReadFromSerial")
        End Function
        ''' <summary>
        ''' The input points only: the strain-gauge calibration writes these.
        ''' </summary>
        Public Function WriteIN() As Boolean
            Return In_First_Exp.WriteToSerial() AndAlso In_First_Meas.WriteToSerial() AndAlso
                In_Second_Exp.WriteToSerial() AndAlso In_Second_Meas.WriteToSerial()
        End Function
    End Class

    Public Class DebugData
        Public Dbg_Switch As New VarUInt16(530, 530, 0)
        Public ModBus_Error_Count As New VarUInt16(531, 531, 0)
        Public In_Frc_Switch As New VarUInt16(533, 533, 0)
        Public In_Frc_Value As New VarInt32(534, 534, 0)
        Public Out_Frc_Switch As New VarInt16(536, 536, 0)
        Public Out_Frc_Value As New VarInt32(537, 537, 0)
        Public Out_Virtual_Value As New VarInt32(539, 539, 0)
        Public Alr_Frc_Switch As New VarUInt16(541, 541, 0)
        Public Alr_Frc_State As New VarUInt16(542, 542, 0)
        Public Alr_Virtual_State As New VarUInt16(543, 543, 0)
    End Class

    Public Class InputData
        Public Input_Value As New VarInt32(64, 64, 0)
        Public Input_User_Value As New VarInt32(66, 66, 0)

        Public Function ReadFromSerial() As Boolean
            Return ForEachVar(Me, "ReadFromSerial")
        End Function
    End Class

    ''' <summary>
    ''' The store sequence of 014's ModuleEepromStore on command code 464: 1, then 2, 4 and 8.
    ''' </summary>
    Public Class ModuleStore
        Public Function Write() As Boolean
            For Each code In {1, 2, 4, 8}
                If Not ASCII.SerialWriteUInt16(464, code) Then Return False
                Threading.Thread.Sleep(If(code = 1, 1000, 200))
            Next
            Return True
        End Function
    End Class
End Class
