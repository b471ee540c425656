Imports System.Globalization
Imports System.Resources
Imports System.Threading

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------

    '----------------------------------------------------------------------------------
    Private Sub Upload2200_254User(ByVal UploadType As String)
        ' TXBuff holds one 32-byte frame. TXLineData is rebuilt for each frame and copied into it
        ' before sending.
        Dim TXBuff(31) As Byte
        Dim RXByte As Byte
        Dim j, k, Test As Integer
        Dim CheckCode As String = ""
        Dim Ans As Boolean = False
        Dim TXLineData As New List(Of Byte)
        Dim MatchCheckCode As Boolean = False
        Dim Temp$ = "T"
        Dim Temp2$ = ""
        Dim DataString As String
        Dim MasterCodeFailed As Boolean
        fVXSerial.SetSerialPort("LocalReceive")
        ' Nothing is sent unless CheckMasterCode returns False.
        MasterCodeFailed = CheckMasterCode(Temp)
        If MasterCodeFailed = False Then
            '-------------------------------------------------------------------------
            serialTimer.Enabled = False
            Thread.Sleep(1000)
            ' One progress step per frame, matching the 256 passes of the loop below.
            ToolStripProgressBar1.Maximum = 256
            ToolStripProgressBar1.Value = 0
            If UploadType = "BLOCK" Then
                fVXSerial.InfoStatus = RM.GetString("Uploading", culture) + " (" + RM.GetString("BlockID", culture) + " " + (ToolStripBlockNumber.SelectedIndex + 1).ToString + ")"
            Else 'BLOCK
                fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
            End If
            UpdateView()
            For DataLine As Integer = 0 To 255
                ' Dividing by 2.55 maps frames 0-255 to 0-100 percent; frame 128 gives 50.196,
                ' shown as "50%".
                ToolStripStatusLabel1.Text = " " + ((DataLine / 2.55).ToString("F0", CultureInfo.InvariantCulture)) + "%"
                Refresh()
                Select Case DataLine
                    Case 0
                        DataString = Mid(fVXDatFiles(1008), 1, 16)
                        TXLineData.Clear()
                        For j = 1 To DataString.Length
                            TXLineData.Add(AscW(Mid(DataString, j, 1)))
                        Next
                        If DataString.Length < 16 Then
                            For j = 1 To 16 - DataString.Length
                                TXLineData.Add(32)
                            Next
                        End If
                        ' Each digit is sent as its value 0-9, any other character as 255, and
                        ' short fields are filled with 255 up to 6 bytes.
                        DataString = Trim(fVXDatFiles(1009))
                        For j = 1 To DataString.Length
                            If Not (Mid(DataString, j, 1) Like "[0-9]") Then
                                TXLineData.Add(255)
                            Else
                                TXLineData.Add(CType(Mid(DataString, j, 1), Integer))
                            End If
                        Next
                        If DataString.Length < 6 Then
                            For j = 1 To 6 - DataString.Length
                                TXLineData.Add(255)
                            Next
                        End If
                        DataString = Trim(fVXDatFiles(1010))
                        If DataString = "Slave" Then Test = 0 Else Test = 16
                        Test = Test + CInt(Trim(fVXDatFiles(1011)))
                        TXLineData.Add(Test)
                        DataString = Trim(fVXDatFiles(1012))
                        Select Case DataString
                            Case "Italian"
                                Test = 16
                            Case "Spanish"
                                Test = 32
                            Case "Portugeuse"
                                Test = 48
                            Case "French"
                                Test = 64
                            Case "German"
                                Test = 80
                            Case Else
                                Test = 0
                        End Select
                        DataString = Trim(fVXDatFiles(1013))
                        Select Case DataString
                            Case "None"
                                Test = Test + 0
                            Case "Individual"
                                Test = Test + 1
                            Case "Combined"
                                Test = Test + 2
                        End Select
                        TXLineData.Add(Test)
                        DataString = Trim(fVXDatFiles(1014))
                        For j = 1 To DataString.Length
                            If Not (Mid(DataString, j, 1) Like "[0-9]") Then
                                TXLineData.Add(255)
                            Else
                                TXLineData.Add(CType(Mid(DataString, j, 1), Integer))
                            End If
                        Next
                        If DataString.Length < 6 Then
                            For j = 1 To 6 - DataString.Length
                                TXLineData.Add(255)
                            Next
                        End If
                        Test = Trim(fVXDatFiles(1015))
                        TXLineData.Add(Test)
                        Test = Trim(fVXDatFiles(1016))
                        TXLineData.Add(Test)

                    ' Frames 1-254 carry records 0-253. A record is fixed width: code in columns
                    ' 4-9, a 3-column number in 10-12, block in 13-14, six digits in 15-20 and
                    ' text in 21-36.
                    Case 1 To 254
                        TXLineData.Clear()
                        DataString = fVXDatFiles((DataLine) - 1)
                        ' In block mode with a block chosen, a record outside that block has its
                        ' text and code blanked, so it is sent as an empty entry. A blank block,
                        ' or one that is not a number, counts as outside.
                        If UploadType = "BLOCK" Then
                            If Not ToolStripBlockNumber.SelectedIndex = -1 Then
                                Try
                                    If Trim(Mid(DataString, 13, 2)) = "" Then
                                        Mid(DataString, 21, 16) = Space(16)
                                        Mid(DataString, 4, 6) = Space(6)
                                    Else
                                        If CType(Trim(Mid(DataString, 13, 2)), Integer) <> (ToolStripBlockNumber.SelectedIndex + 1) Then
                                            Mid(DataString, 21, 16) = Space(16)
                                            Mid(DataString, 4, 6) = Space(6)
                                        End If
                                    End If
                                Catch ex As Exception
                                    Mid(DataString, 21, 16) = Space(16)
                                    Mid(DataString, 4, 6) = Space(6)
                                End Try
                            End If
                        End If
                        Temp2 = Mid(DataString, 21, 16)
                        ' A blank text field is flagged by 255 in its first byte; the other 15
                        ' bytes are still sent as the spaces they hold.
                        If Trim(Temp2) = "" Then
                            TXLineData.Add(255)
                        Else
                            TXLineData.Add(AscW(Mid(Temp2, 1, 1)))
                        End If
                        For j = 2 To 16
                            TXLineData.Add(AscW(Mid(Temp2, j, 1)))
                        Next
                        Temp2 = Mid(DataString, 4, 6)
                        ' With RemoveLetters ticked in block mode, letters become spaces, the code
                        ' is trimmed and then padded on the right, so the digits close up to the
                        ' left: "A123  " becomes "123   ".
                        If (UploadType = "BLOCK") And (RemoveLettersToolStripMenuItem.Checked = True) Then
                            For j = 1 To 6
                                ' A code above 57 lies past "9" in ASCII.
                                If Asc(Mid(Temp2, j, 1)) > 57 Then
                                    Mid(Temp2, j, 1) = " "
                                End If
                            Next
                            Temp2 = Trim(Temp2)
                            If Temp2.Length <> 6 Then
                                Temp2 = Temp2 + Space(6 - Temp2.Length)
                            End If
                        End If
                        For j = 1 To 6
                            If Mid(Temp2, j, 1) = " " Then
                                TXLineData.Add(255)
                            ElseIf Asc(Mid(Temp2, j, 1)) > 57 Then 'If it dial digit is a-Z
                                Try
                                    CheckCode = Mid(Temp2, j, 1).ToUpper
                                Catch ex As Exception
                                    CheckCode = Mid(Temp2, j, 1)
                                End Try
                                ' A letter is sent as its uppercase ASCII code minus 48: "A" (65)
                                ' gives 17 and "b" gives 18.
                                TXLineData.Add(Asc(CheckCode) - 48)
                            Else
                                TXLineData.Add(CType(Mid(Temp2, j, 1), Byte))
                            End If
                        Next
                        ' A blank number field is sent as 255, otherwise as its value.
                        Temp2 = Trim(Mid(DataString, 10, 3))
                        If Temp2 = "" Then
                            TXLineData.Add(255)
                        Else
                            TXLineData.Add(CType(Temp2, Integer)) '%DC
                        End If
                        Temp2 = Trim(Mid(DataString, 13, 2))
                        ' A record without a block number is sent as block 1.
                        If Temp2 = "" Then
                            TXLineData.Add(1)
                        Else
                            TXLineData.Add(CType(Temp2, Integer)) '%GH
                        End If
                        Temp2 = Mid(DataString, 15, 6)
                        'no need to check for a-z
                        For j = 1 To 6
                            If Mid(Temp2, j, 1) = " " Then
                                TXLineData.Add(255)
                            Else
                                TXLineData.Add(CType(Mid(Temp2, j, 1), Byte))
                            End If
                        Next
                        ' Two 255 bytes pad the record frame to 32: 16 + 6 + 1 + 1 + 6 + 2.
                        TXLineData.Add(255)
                        TXLineData.Add(255)
                    Case 255
                        TXLineData.Clear()
                        DataString = Mid(fVXDatFiles(1017), 1, 16)
                        If Trim(DataString) = "" Then
                            For j = 1 To 16
                                TXLineData.Add(255)
                            Next
                        Else
                            For j = 1 To DataString.Length
                                TXLineData.Add(AscW(Mid(DataString, j, 1)))
                            Next
                            If DataString.Length < 16 Then
                                For j = 1 To 16 - DataString.Length
                                    TXLineData.Add(32)
                                Next
                            End If
                        End If
                        DataString = Trim(fVXDatFiles(1018))
                        If DataString = "900Series" Then
                            TXLineData.Add(1)
                        Else
                            TXLineData.Add(0)
                        End If
                        For k = 18 To 32
                            TXLineData.Add(255)
                        Next
                    Case Else
                        TXLineData.Clear()
                        For k = 0 To 31
                            TXLineData.Add(255)
                        Next
                End Select 'select case DataLine
                ' Only the first 32 entries are copied, so every frame must have built at least
                ' 32.
                For j = 0 To 31
                    TXBuff(j) = TXLineData(j)
                Next
                For j = 0 To 31
                    ' Clearing the input before each write means the byte read next can only be
                    ' the reply to this byte.
                    VXSerialPort.DiscardInBuffer() 'Clear the RX buffer
                    VXSerialPort.Write(TXBuff, j, 1)
                    If Debug_EN = True Then
                        TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") + " >>> " + TXBuff(j).ToString + vbCrLf
                    End If
                    ' The wait ends when a byte arrives or SerialTimeout reaches 0. DoEvents keeps
                    ' the form and the timer running while it waits.
                    fVXSerial.SerialTimeout = 20
                    serialTimer.Enabled = True
                    Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0
                        My.Application.DoEvents()
                    Loop
                    serialTimer.Enabled = False
                    ' A timeout and a reply that differs from the sent byte are handled the same
                    ' way: both fail the check.
                    If Not fVXSerial.SerialTimeout = 0 Then
                        RXByte = VXSerialPort.ReadByte()
                        If Debug_EN = True Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") + " <<< " & RXByte.ToString & vbCrLf
                        End If
                        If RXByte = TXBuff(j) Then
                            MatchCheckCode = True
                        Else
                            MatchCheckCode = False
                        End If
                    Else
                        MatchCheckCode = False
                    End If

                    ' The first failed byte stops the upload and shows its frame number; "(5)"
                    ' points at record 4. Frames already sent are not undone.
                    If Not MatchCheckCode Then
                        MsgBox(RM.GetString("UploadError", culture) + "(" + CStr(DataLine) + ")")
                        ToolStripProgressBar1.Value = 0
                        fVXSerial.InfoStatus = ""
                        ToolStripStatusLabel1.Text = ""
                        UpdateView()
                        Exit Sub
                        'Exit in event of ACK not agreeing
                    End If
                Next
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
            Next
            ' Reached only after all 256 frames have been echoed correctly; the progress and
            ' status are then cleared.
            ToolStripProgressBar1.Value = 0
            fVXSerial.InfoStatus = ""
            ToolStripStatusLabel1.Text = ""
            UpdateView()
        End If
    End Sub
    Private Sub CBSeries_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CBSeries.SelectedIndexChanged
        ' Series index 1 enables the ring time and disables master/slave and door mode. Every
        ' other index gives the reverse.
        If CBSeries.SelectedIndex = 1 Then
            CBRingTime.Enabled = True
            CBMasterSlave.Enabled = False
            CBDoorMode.Enabled = False
        Else 'If CBSeries.SelectedIndex = 1 Then
            CBRingTime.Enabled = False
            CBMasterSlave.Enabled = True
            CBDoorMode.Enabled = True
        End If 'If CBSeries.SelectedIndex = 1 Then
    End Sub

    Private Sub UploadToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadToolStripMenuItem1.Click
        Dim UploadType As String = "BLOCK"
        ' The dialog is seeded with the current master code, firmware and panel type so they can
        ' be kept or changed.
        Dim fm As MasterCode = New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim CodeSuccess As Boolean = False
        Dim Results As String

        DisableButtons()
        updatedatList()
        UpdateView()
        ToolStripBlockNumber.Text = ToolStripBlockNumber.Text
        fm.ShowDialog()
        Results = Trim(fm.TBMasterCode.Text)
        ' Firmware and panel type are stored before the cancel check, so they change even when the
        ' upload is dropped.
        firmwareVersion = fm.CBFireware.SelectedIndex()
        PanelType = fm.CBType.SelectedIndex
        ' An empty code only cancels when the code box is enabled. With the box disabled, the
        ' upload goes on with an empty code.
        If Trim(Results) = "" And fm.TBMasterCode.Enabled = True Then
            fm.Dispose()
            EnableButtons()
            Exit Sub
        End If
        fm.Dispose()
        MasterCode = Results
        Refresh()
        ' 4212 and 4312 panels must be woken first; the upload goes no further unless the wake
        ' reports success.
        If (mnu4212.Checked = True) Or (mnu4312.Checked = True) Then
            Wake4212(CodeSuccess)
            If CodeSuccess = False Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()
                Exit Sub
            End If 'If CodeSuccess = False Then
        End If 'If (mnu4212.Checked = True) Or (mnu4312.Checked = True) Then

        ' Two paths use the 254-user routine at 2400 baud: panel type 1 with firmware 1, and
        ' firmware 2 when none of the 4212, 4312 or UIM138 items is checked. UIM138 runs at 9600,
        ' CST2310, CST2210 and 4384 keep the current rate, as in Upload All, and every other path
        ' runs at 19200. The baud menu ticks are set to match.
        If PanelType = 1 Then
            If mnuCST2310.Checked Then
                UploadCST2310(UploadType)
            ElseIf mnuCST2210.Checked Then
                UploadCST2210(UploadType)
            ElseIf firmwareVersion = 1 Then
                ToolStripMenuItem19200.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem2400.Checked = True
                VXSerialPort.BaudRate = 2400
                Upload2200_254User(UploadType)
            Else
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Upload2200(UploadType)
            End If

        Else
            If mnu4212.Checked = True Then
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Upload4212(UploadType)
            Else 'If mnu4212.Checked Then
                If mnu4312.Checked = True Then
                    ToolStripMenuItem2400.Checked = False
                    ToolStripMenuItem9600.Checked = False
                    ToolStripMenuItem19200.Checked = True
                    VXSerialPort.BaudRate = 19200
                    Upload4312(UploadType)
                Else
                    If mnuUIM138.Checked = True Then
                        ToolStripMenuItem19200.Checked = False
                        ToolStripMenuItem2400.Checked = False
                        ToolStripMenuItem9600.Checked = True
                        VXSerialPort.BaudRate = 9600
                        UploadUIM138(UploadType)
                    Else 'If mnuUIM138.Checked Then
                        If mnu4283.Checked Then
                            ToolStripMenuItem2400.Checked = False
                            ToolStripMenuItem9600.Checked = False
                            ToolStripMenuItem19200.Checked = True
                            VXSerialPort.BaudRate = 19200
                            Upload4283(UploadType)
                        ElseIf mnu4384.Checked Then
                            ' DiscardNull is set only for the 4384 upload and is cleared after it,
                            ' so the other routines still receive null bytes.
                            VXSerialPort.DiscardNull = True
                            Upload4384(UploadType)
                            VXSerialPort.DiscardNull = False
                        ElseIf firmwareVersion = 2 Then
                            ToolStripMenuItem19200.Checked = False
                            ToolStripMenuItem9600.Checked = False
                            ToolStripMenuItem2400.Checked = True
                            VXSerialPort.BaudRate = 2400
                            Upload2200_254User(UploadType)
                        ElseIf firmwareVersion = 0 Then
                            ToolStripMenuItem2400.Checked = False
                            ToolStripMenuItem9600.Checked = False
                            ToolStripMenuItem19200.Checked = True
                            VXSerialPort.BaudRate = 19200
                            Upload2200OPTION2(UploadType)
                        Else
                            ToolStripMenuItem2400.Checked = False
                            ToolStripMenuItem9600.Checked = False
                            ToolStripMenuItem19200.Checked = True
                            VXSerialPort.BaudRate = 19200
                            Upload2200(UploadType)
                        End If
                    End If 'If mnuUIM138.Checked Then
                End If
            End If 'If mnu4212.Checked Then
        End If
        ' Buttons come back on and the system view is refreshed after every path that passes the
        ' code and wake checks.
        EnableButtons()
        UpdateSystem()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' Shows the localized text followed by the program's assembly version.
        MessageBox.Show(RM.GetString("AboutSoftware", culture) + " " + My.Application.Info.Version.ToString())
    End Sub
    Private Sub ConvertDatFile()
        Dim j As Integer = 0
        Dim SaveDataLine As String
        Dim TheOldLine$
        ' Each array holds one field from each of the 254 old records.
        Dim TempTel(253) As String
        Dim TempTel10(253) As String
        Dim TempTimers(253) As String
        Dim TempAlerts(253) As String
        Dim LineFromFile$ = ""
        Dim ValidCreate As Boolean
        Dim Tempfilename As String = fVXDatFiles.DataFileName
        Dim SpecialFileName As String = ""
        'Special Master/Slave info per block
        Dim MasterCode, CheckCode, BaudRate, Language, MasterSlave, DoorNumber, DoorMode, Series, RingTime, RelayMode, PanelSeries As String
        Dim TimeONDoor1, TimeOFFDoor1 As String
        Dim TimeONDoor2, TimeOFFDoor2 As String

        '=====================================================================
        SpecialFileName = fVXDatFiles(264) 'MUST be in line with the function
        TimeOFFDoor2 = fVXDatFiles(265)
        MasterSlave = fVXDatFiles(266)
        DoorNumber = fVXDatFiles(267)
        Language = fVXDatFiles(268)
        Series = fVXDatFiles(269)
        RelayMode = fVXDatFiles(270)
        DoorMode = fVXDatFiles(271)
        MasterCode = fVXDatFiles(272)
        RingTime = fVXDatFiles(273)
        PanelSeries = fVXDatFiles(274)

        ' The old fields are copied out before the save dialog. PopulateListWithDefaults then
        ' replaces the list before the lines are rebuilt.
        For i = 0 To 253
            ' Old record columns: code 4-9, a 3-column number 10-12, timers 13-18, alert text
            ' 19-34.
            LineFromFile = fVXDatFiles(i + j)
            TempTel(i) = Mid(LineFromFile, 4, 6)
            TempTel10(i) = Mid(LineFromFile, 10, 3)
            TempTimers(i) = Mid(LineFromFile, 13, 6)
            TempAlerts(i) = Mid(LineFromFile, 19, 16)
        Next

        ' The default pointer shows while the save dialog is open; the wait cursor returns for the
        ' rebuild.
        Cursor = Cursors.Default
        ' Without a new name the converted data stays unnamed, so a save asks for one and the old
        ' file is kept.
        PopulateListWithDefaults()
        If datSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fVXDatFiles.DataFileName = datSaveFileDialog.FileName
            ' The file is first created with the default data just loaded.
            ValidCreate = fVXDatFiles.CreateFile()
            If ValidCreate = True Then
                fVXSerial.InfoStatus = fVXDatFiles.DataFileName + " " + RM.GetString("CreatedOK", culture)
            Else
                fVXSerial.InfoStatus = RM.GetString("NoCreate1", culture)
                ' If the file cannot be created, the old name is restored.
                fVXDatFiles.DataFileName = Tempfilename
            End If
        Else
            fVXDatFiles.DataFileName = ""
        End If
        Cursor = Cursors.WaitCursor
        For i = 0 To 253
            ' TheOldLine now comes from the defaults list, not the old file, so it supplies only
            ' the new-layout columns.
            TheOldLine = fVXDatFiles(i)
            ' The new layout inserts the two-character block field at columns 13-14. This moves
            ' the timer field from 13-18 to 15-20 and the alert text from 19-34 to 21-36. Columns
            ' 1-3, 13-14 and 37 on (floor, enable, lifts) come from the line now in the list, not
            ' from the old file. Space pads each field to a fixed width; Mid never returns more
            ' than the length asked for, so the counts never go negative.
            SaveDataLine = Mid(TheOldLine, 1, 3) + TempTel(i) + Space(6 - TempTel(i).Length) + TempTel10(i) + Space(3 - TempTel10(i).Length) + Mid(TheOldLine, 13, 2) + TempTimers(i) + Space(6 - TempTimers(i).Length) + TempAlerts(i) + Space(16 - TempAlerts(i).Length) + Mid(TheOldLine, 37)
            fVXDatFiles.UpdateListLine(SaveDataLine, i)
        Next

        ' The saved settings go to the slots Upload2200_254User reads for frames 0 and 255.
        fVXDatFiles.UpdateListLine(SpecialFileName, 1008)
        fVXDatFiles.UpdateListLine(TimeOFFDoor2, 1009)
        fVXDatFiles.UpdateListLine(MasterSlave, 1010)
        fVXDatFiles.UpdateListLine(DoorNumber, 1011)
        fVXDatFiles.UpdateListLine(Language, 1012)
        fVXDatFiles.UpdateListLine(Series, 1013)
        fVXDatFiles.UpdateListLine(RelayMode, 1014)
        fVXDatFiles.UpdateListLine(DoorMode, 1015)
        fVXDatFiles.UpdateListLine(MasterCode, 1016)
        fVXDatFiles.UpdateListLine(RingTime, 1017)
        fVXDatFiles.UpdateListLine(PanelSeries, 1018)
        ' The file made above holds the defaults; it now gets the converted data.
        If ValidCreate Then fVXDatFiles.CreateFile()

        '=====================================================================
        UpdateView()
    End Sub
    Private Sub ImportOldDatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportOldDatToolStripMenuItem.Click
        Dim OpenResults As Boolean = False
        ' The current name is kept so it can be restored if the chosen file fails to open.
        Dim SaveFilename As String = fVXDatFiles.DataFileName
        If datOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fVXDatFiles.DataFileName = datOpenFileDialog.FileName
            OpenResults = fVXDatFiles.OpenDatFile()
            If OpenResults = True Then
                fVXSerial.InfoStatus = fVXDatFiles.DataFileName + " " + RM.GetString("OpenOK", culture)
            Else
                fVXSerial.InfoStatus = RM.GetString("NoOpen", culture)
                fVXDatFiles.DataFileName = SaveFilename
            End If
        End If
        ' With no old file read there is nothing to convert, and the data on screen stays as it is.
        If OpenResults = False Then Exit Sub
        DisableButtons()
        ConvertDatFile()
        EnableButtons()
        ' The converted data is marked unsaved, even when it was just written to a new file.
        fVXDatFiles.FlagSaveRequired = True
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        ' The list and view are refreshed before the print dialog gets the settings and the data
        ' list.
        updatedatList()
        UpdateView()
        Dim fm As VXPrint = New VXPrint(fVXSettings, fVXDatFiles)
        fm.ShowDialog()
    End Sub

End Class
