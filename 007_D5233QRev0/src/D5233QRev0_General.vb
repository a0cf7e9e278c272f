''' <summary>
''' What the D5233Q files share: SWC5090's main form, the module's register map and slave address,
''' the output table and the helpers OutputCtrl calls. No file of the first commit gives the table's
''' codes: an output's entry (registers 1000 to 1003) holds ArrI of the input it follows, 0 when
''' it repeats a fault only.
''' </summary>
Module D5233QRev0_General

    ''' <summary>
    ''' SWC5090's main form, set by the panel; late bound (UpdateTitle).
    ''' </summary>
    Friend MainForm As Object

    Friend ArrI() As UInt32 = {1, 2, 4, 8}

    ''' <summary>
    ''' Output n follows input n by default. Declared before D5233Info, whose ConfigInfo.Outs_TBL
    ''' holds this same array as its value.
    ''' </summary>
    Friend DefaultTable(,) As UInt32 = {{ArrI(0), ArrI(1), ArrI(2), ArrI(3)}}

    Friend addrSlave As UInt16 = 1
    Friend D5233Info As New D5233QVars

    ''' <summary>
    ''' The control named Name among Parent's controls, at any depth; Nothing when there is none.
    ''' </summary>
    Friend Function FindControl(ByVal Name As String, ByVal Parent As Control) As Control
        Return Parent.Controls.Find(Name, True).FirstOrDefault()
    End Function

    ''' <summary>
    ''' Value in binary, the most significant bit first, padded to Digits: 5 gives "0000000000000101".
    ''' </summary>
    Friend Function IntToBinD5231(ByVal Value As Integer, ByVal Digits As Integer) As String
        Return Convert.ToString(Value, 2).PadLeft(Digits, "0"c)
    End Function

    ''' <summary>
    ''' The configuration word of an output on a single input, in the layout OutputCtrl.Out reads:
    ''' bit 9 the Open condition; when the output watches the input's fault (a fault action, or the
    ''' fault list disabled by the repeater), the input's bit, with bit 8 when the output changes
    ''' state on a fault. The output's table entry is set to the input's.
    ''' </summary>
    Friend Function OutputCfg(ByVal Output As Integer, ByVal InputNb As Integer, ByVal Fault As Integer,
                              ByVal Condition As Integer, ByVal FaultEnabled As Boolean) As UInt16
        Dim Value As UInt16 = Condition * &H200
        DefaultTable(0, Output) = ArrI(InputNb)
        If Not FaultEnabled Or Fault <> 0 Then Value += 2 ^ InputNb
        If FaultEnabled And Fault <> 0 And ((Fault = 1) <> (Condition = 1)) Then Value += &H100
        Return Value
    End Function

End Module
