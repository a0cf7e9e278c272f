' Keeps a fault bit mask in step with two check boxes: bit 0 is the internal fault, and bits 2 and
' 3 are burnout on channels 1 and 2. CheckBoxes_settings copies the mask into the boxes. The
' CheckedChanged handlers write each box back into the mask unless SkipEvents is set. Only mouse
' clicks raise OnAnyChange. With _Parent left as Nothing, CheckBoxes_settings leaves the boxes
' untouched.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms.VisualStyles.VisualStyleRenderer
Imports System.Drawing.Drawing2D

Public Class Pnl_Faults

    Public Enum ChannelEnum As Integer
        Ch1
        Ch2
        Both
    End Enum
    Event OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs)

    Public Sub Pnl_OnAnyChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_IntFault.MouseClick, CBOX_BurnoOut.MouseClick
        RaiseEvent OnAnyChange(sender, e)
    End Sub

    Private FaultMask As Short
    Private OutputId As String
    Private OutputFunction As ChannelEnum

    ''' <summary>
    ''' True only while CheckBoxes_settings sets the boxes, so loading the mask is not written
    ''' straight back into it.
    ''' </summary>
    Private SkipEvents As Boolean = False
    Private Parent_pnl As Object = Nothing
    Public Property _FaultMask() As Short
        Get
            Return FaultMask
        End Get
        Set(ByVal value As Short)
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
            If Not IsNothing(value) Then
                ' Keeps only the last character, so "Out2" becomes "Ch2". Nothing keeps the
                ' previous id.
                OutputId = "Ch" + value.Remove(0, value.Length - 1)
            End If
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

    Friend Sub CheckBoxes_settings(ByVal Ch As ChannelEnum)
        SkipEvents = True
        Select Case _OutputFunction
            Case ChannelEnum.Ch1
                If Not IsNothing(_Parent) Then
                    CBox_Ch()
                End If

            Case ChannelEnum.Ch2

                If Not IsNothing(_Parent) Then
                    CBox_Ch()
                End If

            Case ChannelEnum.Both
                If Not IsNothing(_Parent) Then
                    CBox_Both()
                End If

        End Select
        SkipEvents = False
    End Sub

    Private Sub CBox_Ch()
        ' Picks the burnout bit from _OutputId, not _OutputFunction: bit 2 for "Ch1" and bit 3 for
        ' "Ch2". Any other id leaves both boxes as they were.
        Select Case _OutputId
            Case "Ch1"
                CBOX_IntFault.Checked = ((_FaultMask >> 0) And 1) <> 0
                CBOX_BurnoOut.Checked = ((_FaultMask >> 2) And 1) <> 0
            Case "Ch2"
                CBOX_IntFault.Checked = ((_FaultMask >> 0) And 1) <> 0
                CBOX_BurnoOut.Checked = ((_FaultMask >> 3) And 1) <> 0

        End Select
    End Sub

    Private Sub CBox_Both()
        CBOX_IntFault.Checked = ((_FaultMask >> 0) And 1) <> 0
        ' Checked only when both burnout bits are set: mask 12 gives 3 And 1 And 1 = 1, while mask
        ' 4 gives 1 And 0 = 0.
        CBOX_BurnoOut.Checked = ((_FaultMask >> 2) And (_FaultMask >> 3) And 1) <> 0
    End Sub

    Private Sub CBOX_Ch1_IntFault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_IntFault.CheckedChanged
        If Not SkipEvents Then
            ' Internal fault is bit 0 for every output function. A value outside the enum keeps 0,
            ' which leaves the mask unchanged.
            Dim Channel As UShort = 0
            Select Case _OutputFunction
                Case ChannelEnum.Ch1 : Channel = 1
                Case ChannelEnum.Ch2 : Channel = 1
                Case ChannelEnum.Both : Channel = 1
            End Select
            Select Case CBOX_IntFault.CheckState
                Case System.Windows.Forms.CheckState.Checked
                    ' Setting or clearing bit 0 leaves the other bits of the mask untouched.
                    _FaultMask = _FaultMask Or CShort(Channel)
                Case System.Windows.Forms.CheckState.Unchecked
                    _FaultMask = _FaultMask And Not CShort(Channel)
            End Select
        End If
    End Sub

    Private Sub CBOX_Ch1_BurnoOut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBOX_BurnoOut.CheckedChanged
        If Not SkipEvents Then
            Dim Channel As UShort = 0
            Select Case _OutputFunction
                ' 4 is bit 2, 8 is bit 3, and 12 sets or clears both bits; unchecking with Both
                ' turns mask 13 into 13 And Not 12 = 1.
                Case ChannelEnum.Ch1 : Channel = 4
                Case ChannelEnum.Ch2 : Channel = 8
                Case ChannelEnum.Both : Channel = 12
            End Select
            ' An Indeterminate state matches neither case and leaves the mask as it is.
            Select Case CBOX_BurnoOut.CheckState
                Case System.Windows.Forms.CheckState.Checked : _FaultMask = _FaultMask Or CShort(Channel)
                Case System.Windows.Forms.CheckState.Unchecked : _FaultMask = _FaultMask And Not CShort(Channel)
            End Select
        End If
    End Sub
End Class
