''' <summary>
''' The D5263S module the ASCII panel works on: its registers are 018's ASCII D5264S_Vars (the two
''' models share them, as D5263S Rev1 shares 003's Modbus ones), its limits 003's Parameters. The
''' tabs the panel hides, and _Exit, which ends the factory test's waiting box.
''' </summary>
Public Module Global_variables
    Public D5263S As New D5264S_Rev1_2.D5264S_Vars
    Public Params As New Parameters
    Public TabArrD5263S As New List(Of TabPage)
    Public Tab As TabPage
    Public _Exit As Boolean = True
End Module
