''' <summary>
''' The D5263S module the Modbus panel works on: its registers are 003's D5264S_Vars (the
''' configuration file order of this panel is exactly 003's ConfigData), its limits 003's
''' Parameters; and the tabs the panel hides.
''' </summary>
Public Module Global_variables
    Public D5263S As New D5264S_Vars
    Public Params As New Parameters
    Public TabArrD5263S As New List(Of TabPage)
    Public Tab As TabPage
End Module
