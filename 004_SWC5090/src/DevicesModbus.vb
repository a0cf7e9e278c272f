''' <summary>
''' The devices FormModbus tells apart, compared with D5000ModelIndex. A device that ModelTypes
''' names takes its model index. D5237 and D5238 take the Modbus group 1 instrument codes that
''' Pnl_Write_Group1 accepts without a name (18, 19): the models after them (D5274S, D5060S) show
''' the termination and endianness settings, D5237 and D5238 only beyond their soft barrier
''' revision. The other devices take numbers beyond the codes a module reports.
''' </summary>
Public Enum DevicesD_Module
    D5072_73 = CommonDll.General.ModelTypes.D5072S
    D5240T = CommonDll.General.ModelTypes.D5240T
    D5212Q = CommonDll.General.ModelTypes.D5212Q
    D5232QR = CommonDll.General.ModelTypes.D5232Q
    D5233QR = CommonDll.General.ModelTypes.D5233Q
    D5237 = 18
    D5238 = 19
    D5060S_RevA = CommonDll.General.ModelTypes.D5060S
    D5060S_RevB = CommonDll.General.ModelTypes.D5060S
    D5060S_RevC = CommonDll.General.ModelTypes.D5060S
    D5072S_099 = 22
    D5072SD_087
    D5100Q
    D5220T
    D5236
End Enum

''' <summary>
''' D5237 / D5238 functionality by software revision (ModuleInfo.softcode).
''' </summary>
Public Enum D5237_Functionality
    SOFTBARRIER
    SOFTBARRIER_EXT
    _INTELLEGENT_REPEATER
End Enum

''' <summary>
''' Offsets from CommonDll.General.MODBUS_ADDR (300) of the module's Modbus settings, and of its
''' command word (code 464 on the ASCII link), with the reset commands written there. The first
''' commit gives no values for the reset commands: they take 5 to 7, which the module's store
''' sequence (1 to 4 and 8) leaves free.
''' </summary>
Public Enum DeviceCmd_Modbus
    Modbus_Address = 0
    Modbus_Baud = 1
    Modbus_Format = 2
    Modbus_Reset = 164
    RESET_SINGLE_MODULE = 5
    RESET_ALL_MODULES = 6
    RESET_TX_SERVICE = 7
End Enum

Public NotInheritable Class MSG_ERROR
    Public Const COMMUNICATION_ERROR As String = "Communication Error"
End Class
