' Provides the shared serial Modbus plumbing that ModbusSlave inherits: the function codes, the
' line settings in CommParams, and helpers that send a frame on SerPort and read back a
' fixed-length reply checked by its CRC. WriteToSerial clears pending input before sending, so the
' next ReadFromSerial counts only bytes of the reply. frameNBits and longestMsg give the bits per
' character and the largest frame, from which ModbusSlave derives its silence timeout.
Imports System.IO.Ports

Public Class ModbusServices

    ''' <summary>
    ''' Largest frame in bytes; ModbusSlave multiplies it by frameNBits to size its receive timeout.
    ''' </summary>
    Friend longestMsg = 256 'byte
    Public CommParams As CommParams_stru

    ''' <summary>
    ''' Values are the function codes carried in the second frame byte; the aliases below share
    ''' these numbers, so any alias compares equal to its primary name.
    ''' </summary>
    Public Enum Cmd_enum ' Function codes
        ReadCoils = 1
        ReadDiscreteInputs = 2
        ReadHoldingRegisters = 3
        ReadInputRegisters = 4
        WriteSingleCoil = 5
        WriteSingleRegister = 6
        Diagnostics = 8
        WriteMultipleCoils = 15
        WriteMultipleRegisters = 16
        ' The names the parts use for the same functions.
        ReadHoldSingle = ReadHoldingRegisters
        ReadHoldMulti = ReadHoldingRegisters
        rdHldReg = ReadHoldingRegisters
        WordsToHolding = ReadHoldingRegisters
        Read_Input_Registers = ReadInputRegisters
        WordsTo3x = ReadInputRegisters
        WriteHoldSingle = WriteSingleRegister
        wrtSn = WriteSingleRegister
        Write_Single_Register = WriteSingleRegister
    End Enum

    Public Enum diagSubFuncs ' Diagnostics codes
        LoopBack = 0
    End Enum

    Public Structure CommParams_stru
        Dim BaudRate As Integer
        Dim Parity As Parity
        Dim StopBits As StopBits
    End Structure

    ''' <summary>
    ''' Polls until nBytes are pending or TimOut is reached, leaving the elapsed time in respTime;
    ''' it fails when the pending count is not exactly nBytes (too few or extra), when the CRC check
    ''' fails, or on any exception.
    ''' </summary>
    Friend Function ReadFromSerial(ByVal nBytes As Integer, ByRef rxBuf As byteArr, ByRef respTime As Double) As Boolean

        Dim cChrono As New Chrono
        Try
            cChrono.chronoStart()
            respTime = 0
            Do While respTime < TimOut And SerPort.BytesToRead < nBytes
                respTime = cChrono.chronoStop
            Loop

            If SerPort.BytesToRead <> nBytes Then
                Return False
            End If

            Dim inBuf(nBytes - 1) As Byte
            SerPort.Read(inBuf, 0, nBytes)

            rxBuf.setValue = inBuf
            If Not rxBuf.CrcVerify() Then
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try

        Return True

    End Function

    Friend Sub WriteToSerial(ByVal txBuf As byteArr)
        Try
            ' Send errors are swallowed, so a failed write shows up only as a missing reply on the
            ' following read.
            SerPort.DiscardInBuffer()
            SerPort.Write(txBuf.getValue(), 0, txBuf.getValue.Length)

        Catch ex As Exception

        End Try
    End Sub

    Public Function ComPortIsOpen() As Boolean
        Return SerPort.IsOpen
    End Function

    Public Sub ComPortClose()
        SerPort.Close()
    End Sub

    Friend Function frameNBits() As Integer
        Dim result As Integer = 9 '1 Start bit + 8 data bits
        ' Any parity other than None is nonzero and adds a bit; e.g. 8E1 gives 9 + 1 + 1 = 11 bits
        ' per character.
        If CommParams.Parity Then result += 1 '+1 parity bit (if present)
        If CommParams.StopBits = StopBits.One Then result += 1 '+1 stop bit (if 1)
        If CommParams.StopBits = StopBits.Two Then result += 2 '+2 stop bits (if 2)
        Return result
    End Function

End Class
