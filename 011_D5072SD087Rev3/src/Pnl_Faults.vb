Public Class Pnl_Faults

    Public Event OnAnyChange(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Fires on MouseClick only, so the main window hears of mouse clicks by the user and not of
    ''' changes made by CheckBoxes_settings or from the keyboard. CheckedChanged runs first, so
    ''' _FaultMask is already updated when OnAnyChange is raised.
    ''' </summary>
    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As EventArgs) Handles CBOX_BurnoOut.MouseClick, CBOX_IntFault.MouseClick
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    '==========================================================================
    'Definicoes de Funcoes & Variaveis PUBLICAS para SET/GET
    '==========================================================================
    '=================
    ' Fault
    '=================
    Private FaultMask As Int16
    Public Property _FaultMask() As Int16
        Get
            Return FaultMask
        End Get
        Set(ByVal value As Int16)
            FaultMask = value
        End Set
    End Property

    '=================
    ' Parent (Para passar informacao desta extensao para a Form main)
    '=================
    Private Parent_pnl = Nothing
    Public Property _Parent()
        Get
            Return Parent_pnl
        End Get
        Set(ByVal value)
            Parent_pnl = value
        End Set
    End Property

    '=================
    ' Titulo... Saida A, B, C ou D!
    '=================
    Private OutputId As String
    Public Property _OutputId() As String
        Get
            Return OutputId
        End Get
        Set(ByVal value As String)
            If Not IsNothing(value) Then
                ' Keeps only the last character, so "Output 2" becomes "Ch2". An empty string
                ' makes Remove throw.
                OutputId = "Ch" & value.Remove(0, value.Length - 1)
            End If
        End Set
    End Property

    '=================
    ' Tipo de Funcao
    '=================
    Public Enum ChannelEnum 'TYPES of FUNCTIONS
        Ch1 = 0
        Ch2 = 1
        Both = 2
    End Enum
    Private OutputFunction As ChannelEnum
    Public Property _OutputFunction() As ChannelEnum
        Get
            Return OutputFunction
        End Get
        Set(ByVal value As ChannelEnum)
            OutputFunction = value
        End Set
    End Property

    'Isto serve para fazer passagem do estado de uma check box para um byte de endereco
    'tambem é usado para que não imprima-mos o valor do handler quando fazemos SET's Manuais
    Private SkipEvents As Boolean = False

    '===================================================
    'Preencher checkBoxes das REGISTO de ALARME de FAULT
    '===================================================
    Friend Sub CheckBoxes_settings()

        ' Set while the boxes are loaded from _FaultMask so the CheckedChanged handlers do not add
        ' or subtract the same bits a second time.
        SkipEvents = True
        Select Case _OutputFunction
            Case ChannelEnum.Ch1 'Usar esta check box para mudar
                If Not IsNothing(_Parent) Then CBox_Ch()
            Case ChannelEnum.Ch2 'Usar esta check box para mudar
                If Not IsNothing(_Parent) Then CBox_Ch()
            Case Else
                If Not IsNothing(_Parent) Then CBox_Both()
        End Select
        SkipEvents = False

    End Sub

    Private Sub CBox_Ch()
        ' Bits are chosen by _OutputId, not _OutputFunction; an id other than "Ch1" or "Ch2"
        ' leaves the boxes unchanged. Bit 0 is internal fault on both channels; burnout is bit 2
        ' on Ch1 and bit 3 on Ch2.
        Select Case _OutputId
            Case "Ch1"
                '-----------------------
                ' In1, In2, Or1, Or2
                '-----------------------
                CBOX_IntFault.Checked = (_FaultMask >> 0) And 1 '0000 0001
                CBOX_BurnoOut.Checked = (_FaultMask >> 2) And 1 '0000 0100  F1-Fault-1
                ' B6 B5 B4 B3 B2 B1 B0 Int.Val. (Not Used)    
            Case "Ch2"
                '-----------------------
                ' In1, In2, Or1, Or2
                '-----------------------
                CBOX_IntFault.Checked = (_FaultMask >> 0) And 1 '0000 0001
                CBOX_BurnoOut.Checked = (_FaultMask >> 3) And 1 '0000 1000  F1-Fault-1
                ' B6 B5 B4 B3 B2 B1 B0 Int.Val. (Not Used)        
        End Select
    End Sub

    Private Sub CBox_Both()
        '-----------------------
        ' In1, In2, Or1
        '-----------------------
        CBOX_IntFault.Checked = (_FaultMask >> 0) And 1 '0000 0001
        CBOX_BurnoOut.Checked = (_FaultMask >> 2) And (_FaultMask >> 3) And 1 '0000 1100  F1-Fault-1
        ' B6 B5 B4 B3 B2 B1 B0 Int.Val. (Not Used)        
    End Sub

    Private Sub CBOX_Ch1_IntFault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_IntFault.CheckedChanged

        If SkipEvents = True Then Exit Sub

        Dim BitMask As UInt16 = 0
        Select Case _OutputFunction                    'Criar mascara
            Case ChannelEnum.Ch1 : BitMask = &H1
            Case ChannelEnum.Ch2 : BitMask = &H1
            Case ChannelEnum.Both : BitMask = &H1
        End Select

        Select Case CBOX_IntFault.CheckState
            Case Windows.Forms.CheckState.Checked : _FaultMask = _FaultMask Or BitMask 'Set-bit: 1 | (old-value) = (mask)
            Case Windows.Forms.CheckState.Unchecked : _FaultMask = _FaultMask And Not CInt(BitMask) ' 0 | (old-value) xOR-Comp(MASK)
        End Select
    End Sub

    Private Sub CBOX_Ch1_BurnoOut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_BurnoOut.CheckedChanged

        If SkipEvents = True Then Exit Sub

        Dim BitMask As UInt16 = 0 'F1-Fault-1
        Select Case _OutputFunction                    'Criar mascara
            Case ChannelEnum.Ch1 : BitMask = &H4
            Case ChannelEnum.Ch2 : BitMask = &H8
            ' Both sets or clears bits 2 and 3 together (&H4 + &H8).
            Case ChannelEnum.Both : BitMask = &HC
        End Select

        Select Case CBOX_BurnoOut.CheckState
            ' Checking sets the mask bits and unchecking clears them, whatever their state before
            ' the change; e.g. mask 5 with Burnout unchecked on Ch1 gives 5 And Not 4 = 1.
            Case Windows.Forms.CheckState.Checked : _FaultMask = _FaultMask Or BitMask 'Set-bit: 1 | (old-value) = (mask)
            Case Windows.Forms.CheckState.Unchecked : _FaultMask = _FaultMask And Not CInt(BitMask) ' 0 | (old-value) xOR-Comp(MASK)
        End Select
    End Sub


End Class
