''' <summary>
''' The D5264S module the ASCII panel (Pnl_5264_Rev1_2) and its strain-gauge calibration work on.
''' Its limits and chosen ranges are those of 003, which the D5264S screen (003's Pnl_5264) uses.
''' </summary>
Public Module Global_variables
    Public D5264S As New D5264S_Vars
    Public Params As Parameters = D5264S_Rev5.Global_variables.Params
End Module
