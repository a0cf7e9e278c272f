''' <summary>
''' The D5212Q's globals. Its inputs are 4-20 mA current inputs like the D5254S current input, so
''' the parsing, the ranges and the enums are 008's Global_module (a project import), used with
''' the decimals of that current input: [µA] on screen, 100 nA in the module.
''' </summary>
Module Global_module

    Friend Go As MsgBoxResult
    Friend D5212Q As D5212Q_Vars = New D5212Q_Vars
    Friend CalibIn1Value As Integer = 0
    Friend CalibIn2Value As Integer = 0
    Friend CalibIn3Value As Integer = 0
    Friend CalibIn4Value As Integer = 0

    ''' <summary>
    ''' This must run before _GetRange or Txt_Box_Parser.
    ''' </summary>
    Friend Sub AddStru()
        D5254S_Rev4.Global_module.AddStru()
        Ndec2Insert = 1
        Ndec2Display = 0
        Ndec2Remove = 1
    End Sub

End Module
