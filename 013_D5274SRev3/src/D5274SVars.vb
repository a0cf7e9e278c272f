' Groups the Modbus registers of one device into nested classes by function: identification, a
' command store, common settings, tag, input and output configuration and calibration, alarms,
' live monitoring and debug. Each member is built from a numeric address, an initial value and a
' Cmd_enum command kind. Every group's Read and Write walk its members in a fixed sequence against
' addrSlave, and they return False at the first member that reports failure. The groups that can
' be saved also have ReadFromFile and WriteToFile, which stream members through a BinaryReader or
' BinaryWriter with no header, so a group's two file methods must list members in the same order.
' One instance of each group is created as a field of D5274SVars.
Option Strict On
Option Explicit On

Imports CommonDll.Modbus_Vars
Imports CommonDll.ModbusServices

''' <summary>
''' Holds one instance of each register group below. Every nested class passes the same addrSlave
''' value on each device call, so all groups talk to whichever slave addrSlave names at the moment
''' of the call.
''' </summary>
Public Class D5274SVars


#Region "Type declarations"

    ''' <summary>
    ''' Identification registers sit at addresses 2, 3 and 4, stepping by one per VarUshort. The
    ''' 32-bit groups further down step by two, which fits each of their values spanning two 16-bit
    ''' holding registers.
    ''' </summary>
    Class ModuleData
        ''' <summary>
        ''' All three members start at 0US and keep that value until Read succeeds for them.
        ''' </summary>
        Public instCode As VarUshort = New VarUshort(2US, 0US, Cmd_enum.rdHldReg, 0.0)
        Public optCode As VarUshort = New VarUshort(3US, 0US, Cmd_enum.rdHldReg, 0.0)
        Public hwCode As VarUshort = New VarUshort(4US, 0US, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Reads the three codes in address order. If instCode fails, optCode and hwCode are not
        ''' attempted and keep the values they held before.
        ''' </summary>
        Public Function Read() As Boolean
            If instCode.Read(addrSlave) = False Then Return False
            If optCode.Read(addrSlave) = False Then Return False
            If hwCode.Read(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Uses the same stop-at-first-failure rule as Read. A False result can therefore mean some
        ''' codes reached the device and later ones were never sent.
        ''' </summary>
        Public Function Write() As Boolean
            If instCode.Write(addrSlave) = False Then Return False
            If optCode.Write(addrSlave) = False Then Return False
            If hwCode.Write(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Every member targets address 100 with Cmd_enum.wrtSn. They differ only in the second
    ''' constructor argument, which runs 0 through 16 in declaration order, so each member stands
    ''' for one fixed command value sent to that single address.
    ''' </summary>
    Class ModuleStore
        ' Module store descriptor
        Friend NoCmd As VarUshort = New VarUshort(100US, 00US, Cmd_enum.wrtSn, 0.0)
        ''' <summary>
        ''' Id through OutFsStore each have a matching Write* method below. NoCmd (value 0) and
        ''' NotSupported (value 3) have no wrapper in this class.
        ''' </summary>
        Friend Id As VarUshort = New VarUshort(100US, 01US, Cmd_enum.wrtSn, 0.0)
        Friend CommonCfg As VarUshort = New VarUshort(100US, 02US, Cmd_enum.wrtSn, 0.0)
        Friend NotSupported As VarUshort = New VarUshort(100US, 03US, Cmd_enum.wrtSn, 0.0)
        Friend Tag As VarUshort = New VarUshort(100US, 04US, Cmd_enum.wrtSn, 0.0)
        Friend InCfg As VarUshort = New VarUshort(100US, 05US, Cmd_enum.wrtSn, 0.0)
        Friend InCalib As VarUshort = New VarUshort(100US, 06US, Cmd_enum.wrtSn, 0.0)
        Friend OutCfg As VarUshort = New VarUshort(100US, 07US, Cmd_enum.wrtSn, 0.0)
        Friend OutCalib As VarUshort = New VarUshort(100US, 08US, Cmd_enum.wrtSn, 0.0)
        Friend AlarmCfg As VarUshort = New VarUshort(100US, 09US, Cmd_enum.wrtSn, 0.0)
        Friend AllParams As VarUshort = New VarUshort(100US, 10US, Cmd_enum.wrtSn, 0.0)
        Friend EEPROMselfTest As VarUshort = New VarUshort(100US, 11US, Cmd_enum.wrtSn, 0.0)
        Friend EEPROMrestartTask As VarUshort = New VarUshort(100US, 12US, Cmd_enum.wrtSn, 0.0)
        Friend RestartOutTask As VarUshort = New VarUshort(100US, 13US, Cmd_enum.wrtSn, 0.0)
        Friend InSensLimitReset As VarUshort = New VarUshort(100US, 14US, Cmd_enum.wrtSn, 0.0)
        Friend OutFsRestore As VarUshort = New VarUshort(100US, 15US, Cmd_enum.wrtSn, 0.0)
        Friend OutFsStore As VarUshort = New VarUshort(100US, 16US, Cmd_enum.wrtSn, 0.0)

        ''' <summary>
        ''' Each Write* wrapper sends exactly one command member to addrSlave and passes its result
        ''' straight through. Nothing is read back, so True means only that the member's Write call
        ''' reported success.
        ''' </summary>
        Public Function WriteId() As Boolean
            If Id.Write(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Sends command value 2 to address 100. Like the other wrappers, it does not depend on any
        ''' earlier call in this class.
        ''' </summary>
        Public Function WriteCommonCfg() As Boolean
            If CommonCfg.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteTag() As Boolean
            If Tag.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteInCfg() As Boolean
            If InCfg.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteInCalib() As Boolean
            If InCalib.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteOutCfg() As Boolean
            If OutCfg.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteOutCalib() As Boolean
            If OutCalib.Write(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' The method is spelled WriteAlrmCfg while its member is AlarmCfg (value 9). Callers must
        ''' use the method name as written.
        ''' </summary>
        Public Function WriteAlrmCfg() As Boolean
            If AlarmCfg.Write(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Sends value 10 through the same single-write path as the other commands. It does not
        ''' invoke the individual group commands from here.
        ''' </summary>
        Public Function WriteAllParams() As Boolean
            If AllParams.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteEEPROMselfTest() As Boolean
            If EEPROMselfTest.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteEEPROMrestartTask() As Boolean
            If EEPROMrestartTask.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteRestartOutTask() As Boolean
            If RestartOutTask.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteInSensLimitReset() As Boolean
            If InSensLimitReset.Write(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function WriteOutFsRestore() As Boolean
            If OutFsRestore.Write(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' This is the last wrapper and carries value 16, the highest command value declared above.
        ''' </summary>
        Public Function WriteOutFsStore() As Boolean
            If OutFsStore.Write(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Common configuration is a single 32-bit value at address 202. Its file block is therefore
    ''' exactly one member long.
    ''' </summary>
    Friend Class CommonCfgData
        Public FLTbus As VarULong = New VarULong(202US, 0UL, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Returns the result of the one member read. There is no sequence to stop partway through
        ''' here.
        ''' </summary>
        Public Function Read() As Boolean
            If FLTbus.Read(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function Write() As Boolean
            If FLTbus.Write(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Any exception raised while reading the member is caught and reported as False instead of
        ''' propagating. A caller loading several groups from one stream should stop at the first
        ''' False, because the stream position is no longer reliable for the blocks that follow.
        ''' </summary>
        Public Function ReadFromFile(br As IO.BinaryReader) As Boolean
            Try
                FLTbus.ReadFromFile(br)
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Writes this group's single member at the writer's current position. The caller owns the
        ''' BinaryWriter and decides where this block sits relative to the other groups in the file.
        ''' </summary>
        Public Function WriteToFile(bw As IO.BinaryWriter) As Boolean
            Try
                FLTbus.WriteToFile(bw)
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

    End Class

    ''' <summary>
    ''' The tag group holds one VarTag at address 400. It offers the same device and file methods as
    ''' the other configuration groups.
    ''' </summary>
    Friend Class TagData
        ''' <summary>
        ''' The initial value is the string produced by CStr(0), that is "0". It stays that way
        ''' until Read or ReadFromFile updates the member.
        ''' </summary>
        Public ChTag As VarTag = New VarTag(400US, CStr(0), Cmd_enum.rdHldReg, 0.0)

        Public Function Read() As Boolean
            If ChTag.Read(addrSlave) = False Then Return False
            Return True
        End Function

        Public Function Write() As Boolean
            If ChTag.Write(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Catches any failure of the tag read and returns False. Callers get a status rather than
        ''' an exception, as with the other file loaders.
        ''' </summary>
        Public Function ReadFromFile(br As IO.BinaryReader) As Boolean
            Try
                ChTag.ReadFromFile(br)
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        Public Function WriteToFile(bw As IO.BinaryWriter) As Boolean
            Try
                ChTag.WriteToFile(bw)
            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

    End Class

    ''' <summary>
    ''' Input configuration has seventeen members at addresses 500 to 532, stepping by two. It mixes
    ''' unsigned, signed and float types, so each member's class fixes how its value is encoded on
    ''' the bus and in the file.
    ''' </summary>
    Friend Class InConfigData
        Public SensFamily As VarULong = New VarULong(500US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public SensConn As VarULong = New VarULong(502US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public SensType As VarULong = New VarULong(504US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public BurnoutEnable As VarULong = New VarULong(506US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public CjcType As VarULong = New VarULong(508US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public CjcSensor As VarULong = New VarULong(510US, 0UL, Cmd_enum.rdHldReg, 0.0)
        ''' <summary>
        ''' CjcFixedValue is the first signed member of this group. The members before it are all
        ''' VarULong.
        ''' </summary>
        Public CjcFixedValue As VarSLong = New VarSLong(512US, 0, Cmd_enum.rdHldReg, 0.0)
        ''' <summary>
        ''' The three SensCVD coefficients use VarFloat. SensCVD_R0 beside them is unsigned.
        ''' </summary>
        Public SensCVD_A As VarFloat = New VarFloat(514US, 0.0!, Cmd_enum.rdHldReg, 0.0)
        Public SensCVD_B As VarFloat = New VarFloat(516US, 0.0!, Cmd_enum.rdHldReg, 0.0)
        Public SensCVD_C As VarFloat = New VarFloat(518US, 0.0!, Cmd_enum.rdHldReg, 0.0)
        Public SensCVD_R0 As VarULong = New VarULong(520US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public CVD_TMin As VarSLong = New VarSLong(522US, 0, Cmd_enum.rdHldReg, 0.0)
        Public CVD_TMax As VarSLong = New VarSLong(524US, 0, Cmd_enum.rdHldReg, 0.0)
        Public Rtd2wOffset As VarULong = New VarULong(526US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public RtdMult As VarFloat = New VarFloat(528US, 0.0!, Cmd_enum.rdHldReg, 0.0)
        ''' <summary>
        ''' Downscale is declared before Upscale (530, then 532), but every method below handles
        ''' Upscale first. In the saved file Upscale therefore precedes Downscale, and that order
        ''' must be kept in both file methods.
        ''' </summary>
        Public Downscale As VarSLong = New VarSLong(530US, 0, Cmd_enum.rdHldReg, 0.0)
        Public Upscale As VarSLong = New VarSLong(532US, 0, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Reads members in exactly the order WriteToFile writes them. The field order is the whole
        ''' file format, so a stream written in another sequence may load values into the wrong
        ''' members without raising anything. One Try covers all seventeen reads, so a failure
        ''' partway returns False after the earlier members have already been processed, with no
        ''' rollback.
        ''' </summary>
        Public Function ReadFromFile(br As IO.BinaryReader) As Boolean
            Try
                SensFamily.ReadFromFile(br)
                SensConn.ReadFromFile(br)
                SensType.ReadFromFile(br)
                BurnoutEnable.ReadFromFile(br)
                CjcType.ReadFromFile(br)
                CjcSensor.ReadFromFile(br)
                CjcFixedValue.ReadFromFile(br)
                SensCVD_A.ReadFromFile(br)
                SensCVD_B.ReadFromFile(br)
                SensCVD_C.ReadFromFile(br)
                SensCVD_R0.ReadFromFile(br)
                CVD_TMin.ReadFromFile(br)
                CVD_TMax.ReadFromFile(br)
                Rtd2wOffset.ReadFromFile(br)
                RtdMult.ReadFromFile(br)
                ' Upscale is read before Downscale to match the order used by WriteToFile.
                Upscale.ReadFromFile(br)
                Downscale.ReadFromFile(br)

            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Writes in the same sequence ReadFromFile expects. Adding, removing or reordering a
        ''' member here without the same change there breaks loading of every field after the
        ''' change.
        ''' </summary>
        Public Function WriteToFile(bw As IO.BinaryWriter) As Boolean
            Try
                SensFamily.WriteToFile(bw)
                SensConn.WriteToFile(bw)
                SensType.WriteToFile(bw)
                BurnoutEnable.WriteToFile(bw)
                CjcType.WriteToFile(bw)
                CjcSensor.WriteToFile(bw)
                CjcFixedValue.WriteToFile(bw)
                SensCVD_A.WriteToFile(bw)
                SensCVD_B.WriteToFile(bw)
                SensCVD_C.WriteToFile(bw)
                SensCVD_R0.WriteToFile(bw)
                CVD_TMin.WriteToFile(bw)
                CVD_TMax.WriteToFile(bw)
                Rtd2wOffset.WriteToFile(bw)
                RtdMult.WriteToFile(bw)
                ' Keeps Upscale ahead of Downscale, mirroring ReadFromFile.
                Upscale.WriteToFile(bw)
                Downscale.WriteToFile(bw)

            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Follows the file order rather than strict address order (Upscale at 532 before Downscale
        ''' at 530). The order only affects which members are skipped when a read fails.
        ''' </summary>
        Public Function Read() As Boolean
            If SensFamily.Read(addrSlave) = False Then Return False
            If SensConn.Read(addrSlave) = False Then Return False
            If SensType.Read(addrSlave) = False Then Return False
            If BurnoutEnable.Read(addrSlave) = False Then Return False
            If CjcType.Read(addrSlave) = False Then Return False
            If CjcSensor.Read(addrSlave) = False Then Return False
            If CjcFixedValue.Read(addrSlave) = False Then Return False
            If SensCVD_A.Read(addrSlave) = False Then Return False
            If SensCVD_B.Read(addrSlave) = False Then Return False
            If SensCVD_C.Read(addrSlave) = False Then Return False
            If SensCVD_R0.Read(addrSlave) = False Then Return False
            If CVD_TMin.Read(addrSlave) = False Then Return False
            If CVD_TMax.Read(addrSlave) = False Then Return False
            If Rtd2wOffset.Read(addrSlave) = False Then Return False
            If RtdMult.Read(addrSlave) = False Then Return False
            ' If Upscale fails, Downscale is not read and keeps its previous value.
            If Upscale.Read(addrSlave) = False Then Return False
            If Downscale.Read(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Each member is a separate write, so a failure partway leaves the device with new values
        ''' for the earlier members. The later members were never sent, so the device keeps whatever
        ''' they held before.
        ''' </summary>
        Public Function Write() As Boolean
            If SensFamily.Write(addrSlave) = False Then Return False
            If SensConn.Write(addrSlave) = False Then Return False
            If SensType.Write(addrSlave) = False Then Return False
            If BurnoutEnable.Write(addrSlave) = False Then Return False
            If CjcType.Write(addrSlave) = False Then Return False
            If CjcSensor.Write(addrSlave) = False Then Return False
            If CjcFixedValue.Write(addrSlave) = False Then Return False
            If SensCVD_A.Write(addrSlave) = False Then Return False
            If SensCVD_B.Write(addrSlave) = False Then Return False
            If SensCVD_C.Write(addrSlave) = False Then Return False
            If SensCVD_R0.Write(addrSlave) = False Then Return False
            If CVD_TMin.Write(addrSlave) = False Then Return False
            If CVD_TMax.Write(addrSlave) = False Then Return False
            If Rtd2wOffset.Write(addrSlave) = False Then Return False
            If RtdMult.Write(addrSlave) = False Then Return False
            If Upscale.Write(addrSlave) = False Then Return False
            If Downscale.Write(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Input calibration stores Meas and Frcd values for a low and a high point of two voltage
    ''' ranges and two resistance ranges, at addresses 600 to 630. This group has no file methods,
    ''' so its values move only between the device and memory.
    ''' </summary>
    Friend Class InCalibData
        ''' <summary>
        ''' The voltage points are all VarSLong and occupy 600 to 614, stepping by two.
        ''' </summary>
        Public InVlt500mVLowMeas As VarSLong = New VarSLong(600US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt500mVLowFrcd As VarSLong = New VarSLong(602US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt500mVHighMeas As VarSLong = New VarSLong(604US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt500mVHighFrcd As VarSLong = New VarSLong(606US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt100mVLowMeas As VarSLong = New VarSLong(608US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt100mVLowFrcd As VarSLong = New VarSLong(610US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt100mVHighMeas As VarSLong = New VarSLong(612US, 0, Cmd_enum.rdHldReg, 0.0)
        Public InVlt100mVHighFrcd As VarSLong = New VarSLong(614US, 0, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' The resistance points continue the same two-step sequence from 616. Most of them are
        ''' VarULong.
        ''' </summary>
        Public InRes5KohmLowMeas As VarULong = New VarULong(616US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes5KohmLowFrcd As VarULong = New VarULong(618US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes5KohmHighMeas As VarULong = New VarULong(620US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes5KohmHighFrcd As VarULong = New VarULong(622US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes500ohmLowMeas As VarULong = New VarULong(624US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes500ohmLowFrcd As VarULong = New VarULong(626US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes500ohmHighMeas As VarULong = New VarULong(628US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public InRes500ohmHighFrcd As VarSLong = New VarSLong(630US, 0, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Performs sixteen reads in address order, 600 to 630, and stops at the first failure.
        ''' </summary>
        Public Function Read() As Boolean
            If InVlt500mVLowMeas.Read(addrSlave) = False Then Return False
            If InVlt500mVLowFrcd.Read(addrSlave) = False Then Return False
            If InVlt500mVHighMeas.Read(addrSlave) = False Then Return False
            If InVlt500mVHighFrcd.Read(addrSlave) = False Then Return False
            If InVlt100mVLowMeas.Read(addrSlave) = False Then Return False
            If InVlt100mVLowFrcd.Read(addrSlave) = False Then Return False
            If InVlt100mVHighMeas.Read(addrSlave) = False Then Return False
            If InVlt100mVHighFrcd.Read(addrSlave) = False Then Return False
            If InRes5KohmLowMeas.Read(addrSlave) = False Then Return False
            If InRes5KohmLowFrcd.Read(addrSlave) = False Then Return False
            If InRes5KohmHighMeas.Read(addrSlave) = False Then Return False
            If InRes5KohmHighFrcd.Read(addrSlave) = False Then Return False
            If InRes500ohmLowMeas.Read(addrSlave) = False Then Return False
            If InRes500ohmLowFrcd.Read(addrSlave) = False Then Return False
            If InRes500ohmHighMeas.Read(addrSlave) = False Then Return False
            If InRes500ohmHighFrcd.Read(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Writes the sixteen points one call at a time. A stop in the middle can leave a range
        ''' with its low point updated and its high point still at the device's previous values, for
        ''' example when the failure occurs at InVlt100mVHighMeas.
        ''' </summary>
        Public Function Write() As Boolean
            If InVlt500mVLowMeas.Write(addrSlave) = False Then Return False
            If InVlt500mVLowFrcd.Write(addrSlave) = False Then Return False
            If InVlt500mVHighMeas.Write(addrSlave) = False Then Return False
            If InVlt500mVHighFrcd.Write(addrSlave) = False Then Return False
            If InVlt100mVLowMeas.Write(addrSlave) = False Then Return False
            If InVlt100mVLowFrcd.Write(addrSlave) = False Then Return False
            If InVlt100mVHighMeas.Write(addrSlave) = False Then Return False
            If InVlt100mVHighFrcd.Write(addrSlave) = False Then Return False
            If InRes5KohmLowMeas.Write(addrSlave) = False Then Return False
            If InRes5KohmLowFrcd.Write(addrSlave) = False Then Return False
            If InRes5KohmHighMeas.Write(addrSlave) = False Then Return False
            If InRes5KohmHighFrcd.Write(addrSlave) = False Then Return False
            If InRes500ohmLowMeas.Write(addrSlave) = False Then Return False
            If InRes500ohmLowFrcd.Write(addrSlave) = False Then Return False
            If InRes500ohmHighMeas.Write(addrSlave) = False Then Return False
            If InRes500ohmHighFrcd.Write(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Output configuration has twelve members at addresses 700 to 722. The four Trim limits are
    ''' signed and the other members are unsigned.
    ''' </summary>
    Friend Class OutConfigData
        ''' <summary>
        ''' This group's Downscale and Upscale are unsigned and in ascending address order. The
        ''' input group's members of the same names are signed.
        ''' </summary>
        Public Downscale As VarULong = New VarULong(700US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public Upscale As VarULong = New VarULong(702US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public Underrange As VarULong = New VarULong(704US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public Overrange As VarULong = New VarULong(706US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public FltCurrent As VarULong = New VarULong(708US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public DampFactor As VarULong = New VarULong(710US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public TrimmerEnable As VarULong = New VarULong(712US, 0UL, Cmd_enum.rdHldReg, 0.0)
        ''' <summary>
        ''' The trim limits occupy 714 to 720 in zero-min, zero-max, span-min, span-max order, and
        ''' every method below keeps that order.
        ''' </summary>
        Public TrimZeroMinVar As VarSLong = New VarSLong(714US, 0, Cmd_enum.rdHldReg, 0.0)
        Public TrimZeroMaxVar As VarSLong = New VarSLong(716US, 0, Cmd_enum.rdHldReg, 0.0)
        Public TrimSpanMinVar As VarSLong = New VarSLong(718US, 0, Cmd_enum.rdHldReg, 0.0)
        Public TrimSpanMaxVar As VarSLong = New VarSLong(720US, 0, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' OutputType is last by address and in every method below. It is therefore also the final
        ''' item of this group's file block.
        ''' </summary>
        Public OutputType As VarULong = New VarULong(722US, 0UL, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Reads the twelve members in declaration order, which must match WriteToFile. Any
        ''' exception aborts the rest of the block and is reported as False.
        ''' </summary>
        Public Function ReadFromFile(br As IO.BinaryReader) As Boolean
            Try
                Downscale.ReadFromFile(br)
                Upscale.ReadFromFile(br)
                Underrange.ReadFromFile(br)
                Overrange.ReadFromFile(br)
                FltCurrent.ReadFromFile(br)
                DampFactor.ReadFromFile(br)
                TrimmerEnable.ReadFromFile(br)
                TrimZeroMinVar.ReadFromFile(br)
                TrimZeroMaxVar.ReadFromFile(br)
                TrimSpanMinVar.ReadFromFile(br)
                TrimSpanMaxVar.ReadFromFile(br)
                OutputType.ReadFromFile(br)

            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Writes the same twelve members in the same order ReadFromFile reads them.
        ''' </summary>
        Public Function WriteToFile(bw As IO.BinaryWriter) As Boolean
            Try
                Downscale.WriteToFile(bw)
                Upscale.WriteToFile(bw)
                Underrange.WriteToFile(bw)
                Overrange.WriteToFile(bw)
                FltCurrent.WriteToFile(bw)
                DampFactor.WriteToFile(bw)
                TrimmerEnable.WriteToFile(bw)
                TrimZeroMinVar.WriteToFile(bw)
                TrimZeroMaxVar.WriteToFile(bw)
                TrimSpanMinVar.WriteToFile(bw)
                TrimSpanMaxVar.WriteToFile(bw)
                OutputType.WriteToFile(bw)

            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Reads members in address order from 700 to 722, stopping at the first failure.
        ''' </summary>
        Public Function Read() As Boolean
            If Downscale.Read(addrSlave) = False Then Return False
            If Upscale.Read(addrSlave) = False Then Return False
            If Underrange.Read(addrSlave) = False Then Return False
            If Overrange.Read(addrSlave) = False Then Return False
            If FltCurrent.Read(addrSlave) = False Then Return False
            If DampFactor.Read(addrSlave) = False Then Return False
            If TrimmerEnable.Read(addrSlave) = False Then Return False
            If TrimZeroMinVar.Read(addrSlave) = False Then Return False
            If TrimZeroMaxVar.Read(addrSlave) = False Then Return False
            If TrimSpanMinVar.Read(addrSlave) = False Then Return False
            If TrimSpanMaxVar.Read(addrSlave) = False Then Return False
            If OutputType.Read(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Writes in address order and stops at the first failure, so a False result can leave the
        ''' device with a partial update.
        ''' </summary>
        Public Function Write() As Boolean
            If Downscale.Write(addrSlave) = False Then Return False
            If Upscale.Write(addrSlave) = False Then Return False
            If Underrange.Write(addrSlave) = False Then Return False
            If Overrange.Write(addrSlave) = False Then Return False
            If FltCurrent.Write(addrSlave) = False Then Return False
            If DampFactor.Write(addrSlave) = False Then Return False
            If TrimmerEnable.Write(addrSlave) = False Then Return False
            If TrimZeroMinVar.Write(addrSlave) = False Then Return False
            If TrimZeroMaxVar.Write(addrSlave) = False Then Return False
            If TrimSpanMinVar.Write(addrSlave) = False Then Return False
            If TrimSpanMaxVar.Write(addrSlave) = False Then Return False
            If OutputType.Write(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Output calibration holds two measured/forced pairs at addresses 800 to 806. Like input
    ''' calibration, it has no file methods.
    ''' </summary>
    Friend Class OutCalibData
        Public OutLowMeas As VarULong = New VarULong(800US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public OutLowFrcd As VarULong = New VarULong(802US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public OutHighMeas As VarULong = New VarULong(804US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public OutHighFrcd As VarULong = New VarULong(806US, 0UL, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Reads the low pair before the high pair and stops at the first failure.
        ''' </summary>
        Public Function Read() As Boolean
            If OutLowMeas.Read(addrSlave) = False Then Return False
            If OutLowFrcd.Read(addrSlave) = False Then Return False
            If OutHighMeas.Read(addrSlave) = False Then Return False
            If OutHighFrcd.Read(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Writes the pairs in the same order. A failure on OutHighMeas means the low pair was
        ''' already sent and the high pair was not.
        ''' </summary>
        Public Function Write() As Boolean
            If OutLowMeas.Write(addrSlave) = False Then Return False
            If OutLowFrcd.Write(addrSlave) = False Then Return False
            If OutHighMeas.Write(addrSlave) = False Then Return False
            If OutHighFrcd.Write(addrSlave) = False Then Return False
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Alarm configuration repeats one ten-member layout for alarm A at 900 to 918 and alarm B at
    ''' 920 to 938. Each B member lies 20 addresses after its A counterpart, for example
    ''' AlrmA_LowThr at 910 and AlrmB_LowThr at 930.
    ''' </summary>
    Friend Class AlarmConfigData
        ''' <summary>
        ''' In each block the thresholds and hystereses are signed, and every other member is
        ''' unsigned.
        ''' </summary>
        Public AlrmA_cfg As VarULong = New VarULong(900US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_Startlock As VarULong = New VarULong(902US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_BurnoutCfg As VarULong = New VarULong(904US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_OnDelay As VarULong = New VarULong(906US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_OffDelay As VarULong = New VarULong(908US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_LowThr As VarSLong = New VarSLong(910US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_LowThrHyst As VarSLong = New VarSLong(912US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_HighThr As VarSLong = New VarSLong(914US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_HighThrHyst As VarSLong = New VarSLong(916US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_NO_Contact As VarULong = New VarULong(918US, 0UL, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Alarm B's block starts at 920, directly after AlrmA_NO_Contact at 918.
        ''' </summary>
        Public AlrmB_cfg As VarULong = New VarULong(920US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_Startlock As VarULong = New VarULong(922US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_BurnoutCfg As VarULong = New VarULong(924US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_OnDelay As VarULong = New VarULong(926US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_OffDelay As VarULong = New VarULong(928US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_LowThr As VarSLong = New VarSLong(930US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_LowThrHyst As VarSLong = New VarSLong(932US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_HighThr As VarSLong = New VarSLong(934US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_HighThrHyst As VarSLong = New VarSLong(936US, 0, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_NO_Contact As VarULong = New VarULong(938US, 0UL, Cmd_enum.rdHldReg, 0.0)


        ''' <summary>
        ''' Reads all of alarm A before alarm B. A failure inside A therefore leaves every B member
        ''' untouched.
        ''' </summary>
        Public Function Read() As Boolean
            If AlrmA_cfg.Read(addrSlave) = False Then Return False
            If AlrmA_Startlock.Read(addrSlave) = False Then Return False
            If AlrmA_BurnoutCfg.Read(addrSlave) = False Then Return False
            If AlrmA_OnDelay.Read(addrSlave) = False Then Return False
            If AlrmA_OffDelay.Read(addrSlave) = False Then Return False
            If AlrmA_LowThr.Read(addrSlave) = False Then Return False
            If AlrmA_LowThrHyst.Read(addrSlave) = False Then Return False
            If AlrmA_HighThr.Read(addrSlave) = False Then Return False
            If AlrmA_HighThrHyst.Read(addrSlave) = False Then Return False
            If AlrmA_NO_Contact.Read(addrSlave) = False Then Return False

            ' Alarm B is read only after all ten A members have succeeded.
            If AlrmB_cfg.Read(addrSlave) = False Then Return False
            If AlrmB_Startlock.Read(addrSlave) = False Then Return False
            If AlrmB_BurnoutCfg.Read(addrSlave) = False Then Return False
            If AlrmB_OnDelay.Read(addrSlave) = False Then Return False
            If AlrmB_OffDelay.Read(addrSlave) = False Then Return False
            If AlrmB_LowThr.Read(addrSlave) = False Then Return False
            If AlrmB_LowThrHyst.Read(addrSlave) = False Then Return False
            If AlrmB_HighThr.Read(addrSlave) = False Then Return False
            If AlrmB_HighThrHyst.Read(addrSlave) = False Then Return False
            If AlrmB_NO_Contact.Read(addrSlave) = False Then Return False

            Return True
        End Function

        ''' <summary>
        ''' Writes A then B with the stop-at-first-failure rule. A False result can mean alarm A was
        ''' fully updated on the device while alarm B was not.
        ''' </summary>
        Public Function Write() As Boolean
            If AlrmA_cfg.Write(addrSlave) = False Then Return False
            If AlrmA_Startlock.Write(addrSlave) = False Then Return False
            If AlrmA_BurnoutCfg.Write(addrSlave) = False Then Return False
            If AlrmA_OnDelay.Write(addrSlave) = False Then Return False
            If AlrmA_OffDelay.Write(addrSlave) = False Then Return False
            If AlrmA_LowThr.Write(addrSlave) = False Then Return False
            If AlrmA_LowThrHyst.Write(addrSlave) = False Then Return False
            If AlrmA_HighThr.Write(addrSlave) = False Then Return False
            If AlrmA_HighThrHyst.Write(addrSlave) = False Then Return False
            If AlrmA_NO_Contact.Write(addrSlave) = False Then Return False

            If AlrmB_cfg.Write(addrSlave) = False Then Return False
            If AlrmB_Startlock.Write(addrSlave) = False Then Return False
            If AlrmB_BurnoutCfg.Write(addrSlave) = False Then Return False
            If AlrmB_OnDelay.Write(addrSlave) = False Then Return False
            If AlrmB_OffDelay.Write(addrSlave) = False Then Return False
            If AlrmB_LowThr.Write(addrSlave) = False Then Return False
            If AlrmB_LowThrHyst.Write(addrSlave) = False Then Return False
            If AlrmB_HighThr.Write(addrSlave) = False Then Return False
            If AlrmB_HighThrHyst.Write(addrSlave) = False Then Return False
            If AlrmB_NO_Contact.Write(addrSlave) = False Then Return False

            Return True
        End Function


        ''' <summary>
        ''' Loads twenty members in the same A-then-B order WriteToFile uses. The block has no
        ''' marker between the two alarms, so the count and order of members are the only structure.
        ''' </summary>
        Public Function ReadFromFile(br As IO.BinaryReader) As Boolean
            Try
                AlrmA_cfg.ReadFromFile(br)
                AlrmA_Startlock.ReadFromFile(br)
                AlrmA_BurnoutCfg.ReadFromFile(br)
                AlrmA_OnDelay.ReadFromFile(br)
                AlrmA_OffDelay.ReadFromFile(br)
                AlrmA_LowThr.ReadFromFile(br)
                AlrmA_LowThrHyst.ReadFromFile(br)
                AlrmA_HighThr.ReadFromFile(br)
                AlrmA_HighThrHyst.ReadFromFile(br)
                AlrmA_NO_Contact.ReadFromFile(br)

                AlrmB_cfg.ReadFromFile(br)
                AlrmB_Startlock.ReadFromFile(br)
                AlrmB_BurnoutCfg.ReadFromFile(br)
                AlrmB_OnDelay.ReadFromFile(br)
                AlrmB_OffDelay.ReadFromFile(br)
                AlrmB_LowThr.ReadFromFile(br)
                AlrmB_LowThrHyst.ReadFromFile(br)
                AlrmB_HighThr.ReadFromFile(br)
                AlrmB_HighThrHyst.ReadFromFile(br)
                AlrmB_NO_Contact.ReadFromFile(br)


            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Saves A then B, mirroring ReadFromFile member for member.
        ''' </summary>
        Public Function WriteToFile(bw As IO.BinaryWriter) As Boolean
            Try
                AlrmA_cfg.WriteToFile(bw)
                AlrmA_Startlock.WriteToFile(bw)
                AlrmA_BurnoutCfg.WriteToFile(bw)
                AlrmA_OnDelay.WriteToFile(bw)
                AlrmA_OffDelay.WriteToFile(bw)
                AlrmA_LowThr.WriteToFile(bw)
                AlrmA_LowThrHyst.WriteToFile(bw)
                AlrmA_HighThr.WriteToFile(bw)
                AlrmA_HighThrHyst.WriteToFile(bw)
                AlrmA_NO_Contact.WriteToFile(bw)

                AlrmB_cfg.WriteToFile(bw)
                AlrmB_Startlock.WriteToFile(bw)
                AlrmB_BurnoutCfg.WriteToFile(bw)
                AlrmB_OnDelay.WriteToFile(bw)
                AlrmB_OffDelay.WriteToFile(bw)
                AlrmB_LowThr.WriteToFile(bw)
                AlrmB_LowThrHyst.WriteToFile(bw)
                AlrmB_HighThr.WriteToFile(bw)
                AlrmB_HighThrHyst.WriteToFile(bw)
                AlrmB_NO_Contact.WriteToFile(bw)

            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

    End Class

    ''' <summary>
    ''' Monitoring data consists of eleven members at addresses 1000 to 1020. This group only reads:
    ''' it has no Write or file methods.
    ''' </summary>
    Friend Class MonitorData
        ''' <summary>
        ''' The signed members here (SensOutVal, CjcompTemp, SensMinVal, SensMaxVal, SensRawValue)
        ''' can hold negative values. The others are unsigned.
        ''' </summary>
        Public SensOutVal As VarSLong = New VarSLong(1000US, 0, Cmd_enum.rdHldReg, 0.0)
        Public CjcompTemp As VarSLong = New VarSLong(1002US, 0, Cmd_enum.rdHldReg, 0.0)
        Public SensBurnout As VarULong = New VarULong(1004US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public SensMinVal As VarSLong = New VarSLong(1006US, 0, Cmd_enum.rdHldReg, 0.0)
        Public SensMaxVal As VarSLong = New VarSLong(1008US, 0, Cmd_enum.rdHldReg, 0.0)
        Public OutCurrValue As VarULong = New VarULong(1010US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmA_status As VarULong = New VarULong(1012US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public AlrmB_status As VarULong = New VarULong(1014US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public CumFault As VarULong = New VarULong(1016US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public SensRawValue As VarSLong = New VarSLong(1018US, 0, Cmd_enum.rdHldReg, 0.0)
        Public CjcRawValue As VarULong = New VarULong(1020US, 0UL, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Refreshes all eleven values on every call, so a polling caller pays for eleven separate
        ''' reads each time.
        ''' </summary>
        Public Function Read() As Boolean
            If SensOutVal.Read(addrSlave) = False Then Return False
            If CjcompTemp.Read(addrSlave) = False Then Return False
            If SensBurnout.Read(addrSlave) = False Then Return False
            If SensMinVal.Read(addrSlave) = False Then Return False
            If SensMaxVal.Read(addrSlave) = False Then Return False
            If OutCurrValue.Read(addrSlave) = False Then Return False
            If AlrmA_status.Read(addrSlave) = False Then Return False
            If AlrmB_status.Read(addrSlave) = False Then Return False
            ' SensRawValue (1018) is read before CumFault (1016). When SensRawValue fails,
            ' CumFault and CjcRawValue keep their previous readings.
            If SensRawValue.Read(addrSlave) = False Then Return False
            If CumFault.Read(addrSlave) = False Then Return False
            If CjcRawValue.Read(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

    ''' <summary>
    ''' Debug data consists of ten members at addresses 1100 to 1118. It has Read and Write but no
    ''' file methods, so these values are never saved.
    ''' </summary>
    Friend Class DebugData
        ''' <summary>
        ''' Every member except SensFrcValue is unsigned.
        ''' </summary>
        Public MainSwitch As VarULong = New VarULong(1100US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public GreenLedCmd As VarULong = New VarULong(1102US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public ALR_A_Cmd As VarULong = New VarULong(1104US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public ALR_B_Cmd As VarULong = New VarULong(1106US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public ALR_A_redLedCmd As VarULong = New VarULong(1108US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public ALR_B_redLedCmd As VarULong = New VarULong(1110US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public CumFLT_redLedCmd As VarULong = New VarULong(1112US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public SensFrcValue As VarSLong = New VarSLong(1114US, 0, Cmd_enum.rdHldReg, 0.0)
        Public CjcFrcValue As VarULong = New VarULong(1116US, 0UL, Cmd_enum.rdHldReg, 0.0)
        Public OutFrcValue As VarULong = New VarULong(1118US, 0UL, Cmd_enum.rdHldReg, 0.0)

        ''' <summary>
        ''' Reads the ten members in address order and stops at the first failure.
        ''' </summary>
        Public Function Read() As Boolean
            If MainSwitch.Read(addrSlave) = False Then Return False
            If GreenLedCmd.Read(addrSlave) = False Then Return False
            If ALR_A_Cmd.Read(addrSlave) = False Then Return False
            If ALR_B_Cmd.Read(addrSlave) = False Then Return False
            If ALR_A_redLedCmd.Read(addrSlave) = False Then Return False
            If ALR_B_redLedCmd.Read(addrSlave) = False Then Return False
            If CumFLT_redLedCmd.Read(addrSlave) = False Then Return False
            If SensFrcValue.Read(addrSlave) = False Then Return False
            If CjcFrcValue.Read(addrSlave) = False Then Return False
            If OutFrcValue.Read(addrSlave) = False Then Return False
            Return True
        End Function

        ''' <summary>
        ''' Sends every debug member in one pass. Setting a single command therefore also sends the
        ''' other nine with whatever values they currently hold in memory, and calling Read first
        ''' keeps those nine at the device's current values.
        ''' </summary>
        Public Function Write() As Boolean
            If MainSwitch.Write(addrSlave) = False Then Return False
            If GreenLedCmd.Write(addrSlave) = False Then Return False
            If ALR_A_Cmd.Write(addrSlave) = False Then Return False
            If ALR_B_Cmd.Write(addrSlave) = False Then Return False
            If ALR_A_redLedCmd.Write(addrSlave) = False Then Return False
            If ALR_B_redLedCmd.Write(addrSlave) = False Then Return False
            If CumFLT_redLedCmd.Write(addrSlave) = False Then Return False
            If SensFrcValue.Write(addrSlave) = False Then Return False
            If CjcFrcValue.Write(addrSlave) = False Then Return False
            If OutFrcValue.Write(addrSlave) = False Then Return False
            Return True
        End Function

    End Class

#End Region

#Region "Class variables"

    ' Data type class instanciation

    ' Module identification
    Friend Identification As ModuleData = New ModuleData

    ' Module store descriptor
    Friend Command As ModuleStore = New ModuleStore


    ' Module configuration and calibration data

    ' Common data
    Friend CommCfgInfo As CommonCfgData = New CommonCfgData

    ' Tag data
    Friend TagInfo As TagData = New TagData()

    ' SI input configuration/status data
    Friend InConfigInfo As InConfigData = New InConfigData()

    ' SI input calibration data
    Friend InCalibInfo As InCalibData = New InCalibData()

    ' SO output configuration/status data
    Friend OutConfigInfo As OutConfigData = New OutConfigData()

    ' SO output calibration data
    Friend OutCalibInfo As OutCalibData = New OutCalibData()

    ' Alarm configuration
    Friend AlarmConfigInfo As AlarmConfigData = New AlarmConfigData

    ' Monitor
    Friend MonitorInfo As MonitorData = New MonitorData

    ' Debug
    Friend DebugMode As DebugData = New DebugData

#End Region

End Class
