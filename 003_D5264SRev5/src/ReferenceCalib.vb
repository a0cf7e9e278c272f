''' <summary>
''' Asks the operator for one value (a reference strain, a measured output) with OK or Cancel.
''' The strain-gauge calibration hides the entry for a fixed reference and shows only the buttons.
''' </summary>
Public Class ReferenceCalib

    ''' <summary>
    ''' The panel that opened the dialog.
    ''' </summary>
    Public MainForm As Object

    ''' <summary>
    ''' The typed value as a whole number; text that is no number gives 0.
    ''' </summary>
    Public Function Output_Value() As Long
        Return CLng(Val(Txt_Reference.Text))
    End Function

End Class

''' <summary>
''' The same dialog for the output calibration of the D5263S panels: the operator types the
''' output the meter reads.
''' </summary>
Public Class DBox_Output_calib
    Inherits ReferenceCalib

    Public Sub New()
        Lbl_Ref_Weight.Text = "Measured output :"
    End Sub

    Public ReadOnly Property Txt_Output_Value As TextBox
        Get
            Return Txt_Reference
        End Get
    End Property

End Class
