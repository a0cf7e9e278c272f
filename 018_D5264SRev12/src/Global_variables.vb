''' <summary>
''' The D5264S module the ASCII panel (Pnl_5264_Rev1_2) and its strain-gauge calibration work on.
''' </summary>
Public Module Global_variables
    Public D5264S As New D5264S_Vars
    Public Params As New Parameters
End Module
