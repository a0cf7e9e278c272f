''' <summary>
''' Sends each of the two reset button clicks directly to that head's reset method on the shared
''' GlobalVars.D5072.EepromStore object.
''' </summary>
Public Class Pnl_Monitor

    Private Sub BT_RESET_HEAD1_Click(sender As Object, e As EventArgs) Handles BT_RESET_HEAD1.Click
        GlobalVars.D5072.EepromStore.Head1_Reset()
    End Sub

    Private Sub BT_RESET_HEAD2_Click(sender As Object, e As EventArgs) Handles BT_RESET_HEAD2.Click
        GlobalVars.D5072.EepromStore.Head2_Reset()
    End Sub

End Class
