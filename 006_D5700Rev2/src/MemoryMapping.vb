''' <summary>
''' Lays named fields over one block of bytes (the module's Addr1000 block), in the order they are
''' added to Vars: SetIndex gives each field its byte offset, setValue reads every field out of the
''' block and getValues packs them back. The block holds one byte per element, as the panel's
''' GetUshortFromBytes splits the words, low byte first.
''' text and standard fields are unsigned numbers, low byte first; packedAscii fields hold four
''' characters in three bytes (GlobalVars' PreparePackedAscii and DecodePackedAscii); Ascii fields
''' hold one character a byte, padded with spaces.
''' </summary>
Public Class MemoryMapping

    Public Vars As New List(Of VarType)

    Public Class VarType
        Public Enum VarTypeEnum
            text
            standard
            packedAscii
            Ascii
        End Enum

        Public name As String
        Public value As Object
        ''' <summary>
        ''' Bytes in the block, not characters: a packedAscii field of 12 holds 16 characters.
        ''' </summary>
        Public size As UInt16
        Public type As VarTypeEnum
        Public index As UInt16

        Public Sub New(ByVal _name As String, ByVal _value As Object, ByVal _size As UInt16, ByVal _type As VarTypeEnum)
            name = _name
            value = _value
            size = _size
            type = _type
        End Sub
    End Class

    Public Sub SetIndex()
        Dim index As UInt16 = 0
        For Each v As VarType In Vars
            v.index = index
            index += v.size
        Next
    End Sub

    Public Sub setValue(ByVal bytes() As UShort)
        For Each v As VarType In Vars
            Select Case v.type
                Case VarType.VarTypeEnum.packedAscii
                    v.value = DecodePackedAscii(bytes, v.size, v.index)
                Case VarType.VarTypeEnum.Ascii
                    v.value = System.Text.Encoding.ASCII.GetString(bytes.Skip(v.index).Take(v.size).Select(Function(b) CByte(b)).ToArray)
                Case Else
                    Dim number As UInt64 = 0
                    For i As Integer = v.size - 1 To 0 Step -1
                        number = (number << 8) Or bytes(v.index + i)
                    Next
                    v.value = number
            End Select
        Next
    End Sub

    ''' <summary>
    ''' An unknown name throws NullReferenceException.
    ''' </summary>
    Public Function getValue(ByVal name As String) As Object
        Return Vars.Find(Function(v) v.name = name).value
    End Function

    ''' <summary>
    ''' The value is kept as given (text of a box, index of a combo) and converted by getValues.
    ''' </summary>
    Public Sub updateValue(ByVal name As String, ByVal value As Object)
        Vars.Find(Function(v) v.name = name).value = value
    End Sub

    ''' <summary>
    ''' Numbers wider than their field lose their high bytes; text that is not a number throws
    ''' InvalidCastException.
    ''' </summary>
    Public Function getValues() As Byte()
        Dim bytes As New List(Of Byte)
        For Each v As VarType In Vars
            Select Case v.type
                Case VarType.VarTypeEnum.packedAscii
                    bytes.AddRange(PreparePackedAscii(CStr(v.value), v.size))
                Case VarType.VarTypeEnum.Ascii
                    bytes.AddRange(System.Text.Encoding.ASCII.GetBytes(Left(CStr(v.value).PadRight(v.size), v.size)))
                Case Else
                    For i As Integer = 0 To v.size - 1
                        bytes.Add((CULng(v.value) >> (8 * i)) And &HFF)
                    Next
            End Select
        Next
        Return bytes.ToArray
    End Function

    ''' <summary>
    ''' Clears every field: numbers to 0, text to blanks.
    ''' </summary>
    Public Sub resetArrValues()
        For Each v As VarType In Vars
            v.value = Nothing
        Next
    End Sub

End Class
