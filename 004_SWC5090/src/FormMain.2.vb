' Loads and saves the main form's persisted state in three kinds of file. The first is a binary
' ini file holding a revision string, the EULA flag, the temperature scale, the COM port name and
' the retry count. The second is an admin file holding the hashed administrator password. The
' third is a binary module configuration file. Each reader expects fields in exactly the order its
' writer puts them, so a field added on one side must be added on the other at the same position.
' In a configuration file the header fixes General.CommunicationType, and that type decides which
' ModuleInfo or Modbus blocks follow, both when reading and when writing.
Imports System.IO
Imports CommonDll

Partial Public Class FormMain
    Inherits Form
    Implements IMessageFilter

#Region "Ini File General"

#End Region

    'Required by the Windows Form Designer

#Region "Ini"

    ''' <summary>
    ''' Reads .ini file for switch on configurations
    ''' </summary>
    Function IniFileRead() As Boolean
        Dim brIni As BinaryReader = Nothing

        '--- Opening file & reading
        Try
            ' FileMode.Open throws when the file does not exist; brIni then stays Nothing, and the
            ' catch block treats that as a first run and asks for EULA acceptance.
            brIni = New BinaryReader(File.Open(IniFilePath, FileMode.Open))

            '--- Reading file
            '--- Checking Current revision of ini file.
            If brIni.ReadString <> CommonDll.General.IniRevision Then
                brIni.Close()
                ' The retry count is reset to 1 before the rewrite, so the new file stores "1".
                ' IniFileWrite only writes when RewriteIniFile is True.
                General.retry = 1
                Call IniFileWrite()
                Return True
            End If

            EulaAccepted = brIni.ReadInt32
            CommonDll.General.TemperatureScaleSelected = brIni.ReadInt32
            CommonDll.General.MainComName = brIni.ReadString
            ' The retry count is stored as text. A value that is not a number, or falls outside 0
            ' to 65535, throws here and is reported as a corrupted file.
            General.retry = Convert.ToUInt16(brIni.ReadString)

        Catch ex As Exception

            ' Nothing here means File.Open or the reader constructor failed, so no field was read.
            ' Any non-Nothing reader means reading itself failed partway.
            If IsNothing(brIni) Then
                ' On acceptance the empty Then branch falls through to Return True, and the fields
                ' keep the values they had before the call.
                If EulaFunctions.EulaAcceptDeny() = True Then
                Else
                    RewriteIniFile = False ' El usuario no aceptó, se cierra la aplicación
                    Return False
                End If
            Else
                MsgBox(ex.Message)
                MsgBox("One or more application files are corrupted." + vbCrLf + "Please, contact adminstrator to reinstall application.", MsgBoxStyle.Critical, "SWC5090 Corrupted files")
                brIni.Close()
                ' Clearing RewriteIniFile stops a later IniFileWrite from overwriting the
                ' corrupted file.
                RewriteIniFile = False
                Return False
            End If
        End Try

        '--- Ensuring reader is closed, if not closing it
        If Not IsNothing(brIni) Then
            brIni.Close()
        End If

        Return True

    End Function

    ''' <summary>
    ''' Reads admin .ini file with the administrator password
    ''' </summary>
    Function IniAdminFileRead() As Boolean
        Dim strAdminPwdData As String = ""
        Dim srIniAdmin As StreamReader = Nothing

        '--- Opening file & reading
        Try
            srIniAdmin = New StreamReader(File.Open(IniAdminFilePath, FileMode.Open))

            ' Line breaks are dropped, so a hash stored across several lines is rebuilt as one
            ' string, matching the single Write in IniAdminFileWrite.
            While Not srIniAdmin.EndOfStream
                strAdminPwdData = strAdminPwdData & srIniAdmin.ReadLine()
            End While

            General.AdminPwd = strAdminPwdData
            ' Reaching this line, meaning the admin file was read completely, is what marks the
            ' session as admin.
            CommonDll.General.SessionRole = CommonDll.General.SessionRoleEnum.admin
        Catch ex As Exception

            If IsNothing(srIniAdmin) Then
                MsgBox("One or more application files are corrupted." + vbCrLf + "Please, contact adminstrator to reinstall application.", MsgBoxStyle.Critical, "SWC5090 Corrupted files")
                Return False
            End If

        End Try

        srIniAdmin.Close()
        Return True

    End Function

    ''' <summary>
    ''' Writes .ini file for switch on configurations
    ''' </summary>
    Sub IniFileWrite()
        Dim bwIni As BinaryWriter = Nothing

        ' IniFileRead clears this flag on its failure paths, so a rejected EULA or a corrupted
        ' file is never overwritten.
        If RewriteIniFile = True Then

            '--- Opening file & writing
            Try
                ' OpenOrCreate does not truncate, so any bytes beyond the newly written end stay
                ' in place. IniFileRead stops after the fifth field and never reads them.
                bwIni = New BinaryWriter(File.Open(IniFilePath, FileMode.OpenOrCreate))

                bwIni.Write(CommonDll.General.IniRevision)
                bwIni.Write(EulaAccepted)
                ' Only model indexes 3, 4 and 5 save the selected temperature scale. For example,
                ' index 2 or 6 stores the Integer literal 1 in the same four-byte slot.
                If CommonDll.General.D5000ModelIndex > 2 And CommonDll.General.D5000ModelIndex < 6 Then
                    bwIni.Write(CommonDll.General.TemperatureScaleSelected)
                Else 'Check for unites diaplay 
                    bwIni.Write(1)
                End If
                bwIni.Write(CommonDll.General.MainComName)
                ' The retry count is written as a string to match Convert.ToUInt16(ReadString) in
                ' IniFileRead.
                bwIni.Write(Convert.ToString(General.retry))

            Catch ex As Exception
                ASCII.MsgError(ex.Message) 'CommonDll

            End Try

            If Not IsNothing(bwIni) Then
                Call bwIni.Close()
            End If

        End If


    End Sub

    ''' <summary>
    ''' Writes admin .ini file with the administrator password
    ''' </summary>
    Sub IniAdminFileWrite()
        Dim swIniAdmin As StreamWriter = Nothing

        If My.Computer.FileSystem.FileExists(IniAdminFilePath) Then
            ' The file is emptied first because OpenOrCreate below does not truncate; otherwise, a
            ' shorter new hash would leave characters of the old one behind.
            File.WriteAllText(IniAdminFilePath, "") 'Clears file content
        End If
        '--- Opening file & writing password
        Try
            swIniAdmin = New StreamWriter(File.Open(IniAdminFilePath, FileMode.OpenOrCreate))
            General.HashedIniFilePwd = General.GetHash(General.AdminPwd)
            ' AdminPwd is replaced by its hash, so memory holds the same form that
            ' IniAdminFileRead loads. Calling this twice without resetting AdminPwd would store
            ' the hash of the hash.
            General.AdminPwd = General.HashedIniFilePwd 'Assigns Hashed password
            swIniAdmin.Write(General.HashedIniFilePwd) 'Writes hashed password

        Catch ex As Exception
            ASCII.MsgError(ex.Message) 'CommonDll

        End Try

        If Not IsNothing(swIniAdmin) Then
            Call swIniAdmin.Close()
        End If


    End Sub

#End Region

#Region "Config file"

    ''' <summary>
    ''' Reads config file
    ''' </summary>
    Function ConfigFileReadHeader(br As BinaryReader) As Boolean

        Dim instcode As String
        Dim SoftCode As String = ""
        Dim filever As String = ""
        Dim ModuleType As String = ""

        Try
            ' The first string is the file key, not a model name. It is compared with
            ' ConfigFileKey, whose text from character 35 on is the version.
            ModuleType = br.ReadString ' Model name
            filever = ModuleType


            '--- Reading software version to define fields to load
            If ModuleType <> CommonDll.General.ConfigFileKey And Mid(ModuleType, 35).Replace(".", "") > Mid(CommonDll.General.ConfigFileKey, 35).Replace(".", "") Then

                ' This rejects files whose key differs and whose dot-stripped version suffix
                ' compares greater as a string than the program's own, for example "116" against
                ' "115".
                ASCII.MsgError("SWC5090 Configuration File Format Incorrect!")
                br.Close()
                Return False

            Else


                ' The second string is the barrier model, which ConfigFileWrite puts after the
                ' key.
                ModuleType = br.ReadString ' Model name

                ' This first ModuleInfo read exists only to obtain instcode and softcode. The
                ' stream is reopened below to read the body in the layout those codes select.
                CommonDll.General.ModuleInfo.ReadFromFile(br)


                '--- Reading instcode and SoftCode values from ModuleInfo
                instcode = CommonDll.General.ModuleInfo.instcode.value
                SoftCode = CommonDll.General.ModuleInfo.softcode.value

                '--- Ensuring br is closed
                br.Close()

                '--- Reading CommunicationType based on instcode and Softcode
                Select Case instcode
                    ' The type comes from instcode and softcode together. For example, instcode 3
                    ' with softcode 2 gives ASCII, and with softcode 3 gives ModBus_Group1.
                    ' Unlisted codes, or a softcode no branch matches (such as instcode 1 with
                    ' softcode 1), leave CommunicationType at its previous value.
                    Case 1
                        If SoftCode = 2 Then General.CommunicationType = General.CommunicationEnum.ASCII
                    Case 2
                        If SoftCode = 2 Then General.CommunicationType = General.CommunicationEnum.ASCII
                    Case 3
                        If SoftCode < 3 Then General.CommunicationType = General.CommunicationEnum.ASCII
                        If SoftCode >= 3 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 4
                        If SoftCode < 3 Then General.CommunicationType = General.CommunicationEnum.ASCII
                        If SoftCode >= 3 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 5
                        If SoftCode < 3 Then General.CommunicationType = General.CommunicationEnum.ASCII
                        If SoftCode >= 3 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 6
                        If SoftCode = 0 Then General.CommunicationType = General.CommunicationEnum.ASCII
                        If SoftCode >= 1 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 16
                        General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 17
                        General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 7
                        If SoftCode = 0 Then General.CommunicationType = General.CommunicationEnum.ASCII
                    Case 8
                        If SoftCode = 2 Then General.CommunicationType = General.CommunicationEnum.ASCII
                    Case 9
                        If SoftCode <= 3 Then General.CommunicationType = General.CommunicationEnum.ASCII
                        If SoftCode >= 4 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 10
                        If SoftCode <= 3 Then General.CommunicationType = General.CommunicationEnum.ASCII
                        If SoftCode >= 4 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 11
                        If SoftCode = 0 Then General.CommunicationType = General.CommunicationEnum.ASCII
                    Case 12
                        If SoftCode = 0 Then General.CommunicationType = General.CommunicationEnum.ASCII
                    Case 13
                        If SoftCode >= 0 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group2
                    Case 20
                        If SoftCode >= 0 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                    Case 21
                        If SoftCode >= 0 Then General.CommunicationType = General.CommunicationEnum.ModBus_Group1
                End Select

                'Reads depending of Modbus 0 or ASCII
                br.Close()
                ' The file is reopened from the start and the two header strings are skipped, so
                ' the body is read from its first byte.
                br = New BinaryReader(File.Open(CommonDll.General.FileName, FileMode.Open))
                br.ReadString()
                br.ReadString()

                Select Case General.CommunicationType

                    Case General.CommunicationEnum.ASCII
                        'Note Version 100_03 file upgrade
                        If CDbl(Mid(filever, 35).Replace(".", "")) = 100 Then 'If running older version
                            CommonDll.General.ModuleInfo.OldVersionReadFromFile(br, True, "100")
                            If ModuleType = "D5293S" Then
                                CommonDll.General.ModuleInfo.instcode.value = 1
                            End If
                            If ModuleType = "D5294S" Then
                                CommonDll.General.ModuleInfo.instcode.value = 2
                            End If
                        ElseIf CDbl(Mid(filever, 35).Replace(".", "")) = 110 Or CDbl(Mid(filever, 35).Replace(".", "")) = 111 Or CDbl(Mid(filever, 35).Replace(".", "")) = 112 Or CDbl(Mid(filever, 35).Replace(".", "")) = 113 Or CDbl(Mid(filever, 35).Replace(".", "")) = 114 Or CDbl(Mid(filever, 35).Replace(".", "")) = 115 Then
                            ' Suffixes 110 to 115 use the older layout, with the version passed
                            ' along. Any other suffix is read with the current layout.
                            CommonDll.General.ModuleInfo.OldVersionReadFromFile(br, False, Mid(filever, 35).Replace(".", ""))
                        Else
                            CommonDll.General.ModuleInfo.ReadFromFile(br)
                        End If

                        ' In ASCII files the Modbus block always follows the module block, in the
                        ' same order ConfigFileWrite uses.
                        CommonDll.General.ModbusInfo.ReadFromFile(br)

                    Case General.CommunicationEnum.ModBus_Group1
                        CommonDll.General.ModbusInfo2.ReadFromFile(br)
                        CommonDll.General.ModbusCfg.ReadFromFile(br)

                    Case General.CommunicationEnum.ModBus_Group2
                        CommonDll.General.ModbusInfo3.ReadFromFile(br)

                End Select

                br.Close()


                Return True
            End If



        Catch ex As Exception
            ASCII.MsgError(ex.Message)
            If Not IsNothing(br) Then
                br.Close()
            End If
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Saves config file with parameters of current active configuration screen (d5293sd_Config, etc.)
    ''' </summary>
    ''' <param name="filename">Gets current file to save</param>
    Function ConfigFileWrite(filename As String) As Boolean

        Dim bwCfg As BinaryWriter = Nothing

        '--- Writing config file
        Try
            ' FileMode.Create truncates an existing file, so no bytes from a longer earlier
            ' configuration remain.
            bwCfg = New BinaryWriter(File.Open(filename, FileMode.Create))

            ' The key and then the barrier model are written first, which is the header that
            ' ConfigFileReadHeader reads before choosing a layout.
            bwCfg.Write(CommonDll.General.ConfigFileKey)
            bwCfg.Write(CommonDll.General.BarrierModel)

            Select Case General.CommunicationType
                Case General.CommunicationEnum.ASCII
                    CommonDll.General.ModuleInfo.WriteToFile(bwCfg)
                    CommonDll.General.ModbusInfo.WriteToFile(bwCfg)

                Case General.CommunicationEnum.ModBus_Group1
                    CommonDll.General.ModbusInfo2.WriteToFile(bwCfg)
                    CommonDll.General.ModbusCfg.WriteToFile(bwCfg)

                Case General.CommunicationEnum.ModBus_Group2
                    CommonDll.General.ModbusInfo3.WriteToFile(bwCfg)
            End Select


            ' The active panel appends its own settings last. If it reports failure, the partly
            ' written file is deleted, so no incomplete configuration remains.
            If General.CurrentPanel.WriteToFile(bwCfg) = True Then
                bwCfg.Close()
            Else
                bwCfg.Close()
                IO.File.Delete(filename)
                Return False
            End If

            bwCfg.Close()

        Catch ex As Exception
            ASCII.MsgError(ex.Message)
            If Not IsNothing(bwCfg) Then
                bwCfg.Close()
            End If
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Behaves same as operation file - open , for the new file type only
    ''' </summary>
    ''' <returns>True or false based on success of saving file.</returns>
    Public Function ConfigFileSave() As String

        ' With no file chosen yet there is nothing to save, and the call reports success without
        ' writing.
        If CommonDll.General.ModuleFileName = "" Then
            Return True
        Else
            Return ConfigFileWrite(CommonDll.General.ModuleFileName)
        End If

    End Function

    Function ConfigFileSaveAs() As Boolean

        Dim tempFilename As String

        SaveFileDialog1.Title = "Save VALRABEX 5000 Series Module Configuration"
        ' The name is cleared before showing the dialog, so a cancelled dialog leaves it empty and
        ' the check below returns False.
        SaveFileDialog1.FileName = ""
        If CommonDll.General.DataRegistrationSaving Then
            SaveFileDialog1.Filter = "(*.csv)|*.csv"
            SaveFileDialog1.DefaultExt = "csv"
        Else
            SaveFileDialog1.Filter = "(*.cfg)|*.cfg"
            SaveFileDialog1.DefaultExt = "cfg"
        End If

        SaveFileDialog1.ShowDialog()

        tempFilename = SaveFileDialog1.FileName
        If tempFilename = "" Then
            Return False
        End If


        ' For "C:\cfg\a.csv" (or "/cfg/a.csv") the directory is "C:\cfg" ("/cfg") and the selected
        ' name is "a". Only ".csv" is stripped, so "a.cfg" stays as it is.
        Dim cut As Integer = tempFilename.LastIndexOfAny({"\"c, "/"c})
        CommonDll.General.SelectedDir = tempFilename.Substring(0, cut)
        CommonDll.General.SelectedFileName = tempFilename.Remove(0, cut + 1).Replace(".csv", "")
        ' ModuleFileName is set before writing, so ConfigFileSave targets this file afterwards. A
        ' failed .cfg write clears it again below.
        CommonDll.General.ModuleFileName = tempFilename

        If CommonDll.General.DataRegistrationSaving = True Then

            ' In data-registration mode the active panel writes the CSV, and its result is
            ' returned.
            Return General.CurrentPanel.SaveCsvFile(tempFilename)

        Else

            If ConfigFileWrite(CommonDll.General.ModuleFileName) = False Then
                CommonDll.General.ModuleFileName = ""
                Return False
            End If

        End If

        Return True


    End Function

#End Region


    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally makes the base form dispose even if disposing the component container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
