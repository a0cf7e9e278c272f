''' <summary>
''' The acceptance-test controls of the D5240T panel, under the names its dialogs (Calibration)
''' use: Next, Prev and the instructions. Pnl_5240T sets them when it is created.
''' </summary>
Module MainForm

    Friend B_instructions As Button
    Friend B_instructions_back As Button
    Friend T_instructions As TextBox

End Module
