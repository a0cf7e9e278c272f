''' <summary>
''' Shows the burnout fault as bit 0 of _FaultMask.
''' </summary>
Public Class Pnl_Faults

    'Variabili connesse alle proprieta' di questo pannello
    Private FaultMask As Int16
    Private OutputId As String
    Private OutputFunction As ChannelEnum
    Private SkipEvents As Boolean = False
    Private Parent_pnl As Object = Nothing

    Public Enum ChannelEnum
        Ch1 = 0
        Ch2 = 1
        Both = 2
    End Enum

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Indica all'esterno che e' stata eseguita un'operazione
    Public Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_BurnoOut.MouseClick
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    'Proprieta' del pannello
    Public Property _SkipEvents() As Boolean
        Get
            Return SkipEvents
        End Get
        Set(ByVal value As Boolean)
            SkipEvents = value
        End Set
    End Property
    Public Property _FaultMask() As Int16
        Get
            Return FaultMask
        End Get
        Set(ByVal value As Int16)
            FaultMask = value
        End Set
    End Property
    Public Property _Parent() As Object
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value As Object)
            Parent_pnl = value
        End Set
    End Property
    Public Property _OutputId() As String
        Get
            Return OutputId
        End Get
        Set(ByVal value As String)
            ' Only the last character is kept, so "Out2" becomes "Ch2"; Nothing leaves the old
            ' value, and an empty string throws ArgumentOutOfRangeException.
            If Not IsNothing(value) Then OutputId = "Ch" & value.Remove(0, value.Length - 1)
        End Set
    End Property
    Public Property _OutputFunction() As ChannelEnum
        Get
            Return OutputFunction
        End Get
        Set(ByVal value As ChannelEnum)
            OutputFunction = value
        End Set
    End Property

    'Inizializza le variabili dell'OGGETTO puntato
    Friend Sub ObjEvents()

        '...prima chiudi carta evitando update dei Property Let... (e il clear dei pannelli)
        SkipEvents = True

        Dim target As Object
        For Each target In Controls
            Select Case target.GetType.Name
                ' Matches the exact type name, so CheckBox subclasses are not reset.
                Case "CheckBox" : If target.CheckState = CheckState.Checked Then target.CheckState = CheckState.Unchecked

            End Select
        Next

        'Rilascia l'INTERFACCIA...
        SkipEvents = False

    End Sub

    ' Per settare tutti i controlli secondo i parametri GPIB
    Public Sub CheckBoxes_settings()

        'Non e' stato settato il parent pannello
        If IsNothing(_Parent) Then Return

        CBox_Ch()

    End Sub

    Private Sub CBox_Ch()
        ' Bit 0 drives the box, so mask 5 checks it and mask 4 clears it.
        CBOX_BurnoOut.Checked = (_FaultMask >> 0) And 1
    End Sub

    Private Sub CBOX_Ch1_BurnoOut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_BurnoOut.CheckedChanged

        ' While the panel is being reset, clicks leave the mask untouched.
        If SkipEvents Then Exit Sub
        Dim Bit As UInt16 = 0

        ' CheckedChanged fires after the box has toggled, so CheckState is already the new state.
        Select Case CBOX_BurnoOut.CheckState
            ' Setting or clearing bit 0 leaves the other bits of the mask untouched.
            Case CheckState.Checked : _FaultMask = _FaultMask Or CShort(1 << Bit)
            Case CheckState.Unchecked : _FaultMask = _FaultMask And Not CShort(1 << Bit)
        End Select

    End Sub

End Class
