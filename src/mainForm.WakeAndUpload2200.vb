' Uploads panel programming over the serial port. The Upload All menu handler collects the master
' code and panel settings, wakes 4212/4312 panels, sets the baud rate and its matching menu check,
' and hands off to the upload routine for the selected model. Upload2200 builds a 2200-style image
' of 1024 records of 32 bytes from fVXDatFiles. It sends the image one byte at a time and needs
' the panel to echo each byte before sending the next. The routines share VXSerialPort,
' fVXSerial's status and timeout fields, serialTimer and the progress bar, and the handler sets
' firmwareVersion, PanelType and MasterCode before any upload runs.
Imports System.IO.Ports
Imports System.Globalization
Imports System.Threading
Imports System.Text

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes up to three wake attempts with "?" and shows the attempt number (1 to 3) in the
    ''' status. IsAwake holds the result of the last attempt, so the caller sees False only after
    ''' all three fail.
    ''' </summary>
    Private Sub Wake4212(ByRef IsAwake As Boolean)
        Dim i As Integer
        For i = 0 To 2
            fVXSerial.InfoStatus = RM.GetString("TryWake", culture) & (i + 1).ToString
            UpdateView()
            IsAwake = SendWake("?")
            If IsAwake Then
                Exit For
            End If
            ' Reached only after a failed attempt, including the third, so a panel that never
            ' answers costs about 9 seconds of sleep on the UI thread.
            Threading.Thread.Sleep(3000)
        Next
    End Sub
    ''' <summary>
    ''' Uses the same three-attempt wake as Wake4212 but sends "#". On success it closes the port,
    ''' sets 115200 baud, reopens it and waits half a second before returning.
    ''' </summary>
    Private Sub Wake4212H(ByRef IsAwake As Boolean)

        Dim i As Integer
        For i = 0 To 2
            fVXSerial.InfoStatus = RM.GetString("TryWake", culture) & (i + 1).ToString
            UpdateView()
            IsAwake = SendWake("#")

            If IsAwake Then
                VXSerialPort.Close()
                VXSerialPort.BaudRate = 115200 'Change baudrate of HIGH-SPEED UART
                VXSerialPort.Open()
                Threading.Thread.Sleep(500)
                Exit For
            End If
            Threading.Thread.Sleep(3000)
        Next


    End Sub
    Private Sub UploadAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadAllToolStripMenuItem.Click

        Dim UploadType As String = "ALL" '"CLEAR" uploads only clear parameters, "ALL" uploads all parameters
        ' The dialog is created before the model is checked, and it receives the current
        ' MasterCode, firmwareVersion and PanelType.
        Dim CodeForm As New MasterCode(RM, culture, Me.MasterCode, firmwareVersion, PanelType)

        Dim IsAwake As Boolean = False
        If Debug_EN = True Then
            TBDebug.Text = ""
        End If
        ' The buttons stay disabled until the end of the handler or one of its early exits
        ' re-enables them.
        DisableButtons()
        updatedatList()
        UpdateView()


        ' The 2216 models skip the master code dialog, so firmwareVersion and PanelType keep
        ' whatever values they already had; the 2216 uploads below do not go by them.
        If mnu2216.Checked = False And mnu2216R1.Checked = False Then
            CodeForm.ShowDialog()
            Dim MC As String = Trim(CodeForm.TBMasterCode.Text)
            ' The dialog's CBFireware and CBType indexes become firmwareVersion and PanelType,
            ' which choose the upload routine further down.
            firmwareVersion = CodeForm.CBFireware.SelectedIndex
            PanelType = CodeForm.CBType.SelectedIndex
            ' An empty code cancels the upload only while the code box is enabled. With the box
            ' disabled, an empty code is accepted and stored as MasterCode.
            If Trim(MC) = "" And CodeForm.TBMasterCode.Enabled = True Then
                CodeForm.Dispose()

                EnableButtons()
                Exit Sub
            End If
            CodeForm.Dispose()
            Me.MasterCode = MC
            Me.Refresh()
        End If


        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()

        Me.Cursor = Cursors.WaitCursor

        ' Only the 4212 and 4312 are woken here. A failure after three tries ends the handler
        ' before any baud rate is changed.
        If mnu4212.Checked = True Or mnu4312.Checked Then
            Wake4212(IsAwake)
            If IsAwake = False Then
                MsgBox(RM.GetString("UploadErrorQ", culture), MsgBoxStyle.OkOnly, Nothing)
                EnableButtons()
                Exit Sub
            End If
        End If
        ' PanelType 1 leads to the CST uploads only for non-2216 models. In this branch
        ' firmwareVersion 1 selects the 254-user upload at 2400 baud, while in the non-CST branch
        ' below firmwareVersion 2 does so.
        If PanelType = 1 And Not (mnu2216.Checked Or mnu2216R1.Checked) Then 'CST
            If mnuCST2310.Checked Then
                ' DiscardNull False keeps zero bytes in the data received during the CST
                ' transfers.
                VXSerialPort.DiscardNull = False
                UploadCST2310(UploadType)
            ElseIf mnuCST2210.Checked Then
                VXSerialPort.DiscardNull = False
                UploadCST2210(UploadType)
            Else
                If firmwareVersion = 1 Then
                    ' The baud menu checks are set together with VXSerialPort.BaudRate so the menu
                    ' shows the rate in use.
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
            End If
        Else
            If mnu4212.Checked = True Then
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Upload4212(UploadType)
            ElseIf mnu4312.Checked = True Then
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Upload4312(UploadType)
            ElseIf mnuUIM138.Checked = True Then
                ToolStripMenuItem19200.Checked = False
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = True
                VXSerialPort.BaudRate = 9600
                UploadUIM138(UploadType)

            ElseIf mnu4283.Checked = True Then
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200

                ' The 4283 uploads in two stages: first the main data, then the prox data after an
                ' 8-second pause with a status prompt.
                Upload4283(UploadType)
                fVXSerial.InfoStatus = RM.GetString("ReadyToUploadProx", culture)
                UpdateView()
                Threading.Thread.Sleep(8000)
                Upload4283Prox()
            ElseIf mnu4384.Checked = True Then
                ' DiscardNull is on only for the two 4384 stages and is turned off after the prox
                ' upload. No baud rate is set on this path, so the port keeps its current rate.
                VXSerialPort.DiscardNull = True
                Upload4384(UploadType)
                fVXSerial.InfoStatus = RM.GetString("ReadyToUploadProx", culture)
                UpdateView()
                Threading.Thread.Sleep(8000)
                Upload4384Prox()
                VXSerialPort.DiscardNull = False
            ElseIf mnu2216.Checked Then
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Upload2216()
            ElseIf mnu2216R1.Checked Then
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Upload2216R1()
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
        End If

        EnableButtons()
        UpdateSystem()
    End Sub

    ''' <summary>
    ''' For "ALL" this sends the full image. For "BLOCK" only rows of the selected block keep their
    ''' name and code. Record 0 holds system settings, records 1-998 hold data rows 0-997, records
    ''' 999 and 1008-1010 hold further settings, and all other records are filled with 255.
    ''' </summary>
    Private Sub Upload2200(ByVal UploadType As String)
        ' Holds the 32 bytes of the current record. CommandList is rebuilt for each record and
        ' then copied in here.
        Dim CommandByte(31) As Byte
        Dim RecData As Byte
        Dim tempStr As String = ""
        Dim AsciiEncoding, UnicodeEncoding As Encoding
        Dim LCD() As Byte
        Dim TempLCD() As Byte
        Dim LCDLineString As String
        Dim TempByte As Integer
        Dim PortOpen As Boolean = False
        Dim Bresponse As Boolean = False
        Dim CommandList As New List(Of Byte)
        Dim MasterCodeTemp As Boolean

        Dim FilePath As String
        Dim ComString As String = ""
        Dim i, j As Integer

        Dim TempString2 As String = ""

        FilePath = fVXDatFiles.DataFileName
        ' The name and LCD text are converted from UTF-16 to code page 855, so each character
        ' becomes one byte.
        AsciiEncoding = System.Text.Encoding.GetEncoding(855)
        UnicodeEncoding = System.Text.Encoding.Unicode
        ComString = "T"
        fVXSerial.SetSerialPort("LocalReceive")

        ' When CheckMasterCode with "T" returns True, the upload ends before the timer or progress
        ' bar are touched.
        MasterCodeTemp = CheckMasterCode(ComString)

        If MasterCodeTemp = True Then
            Exit Sub
        End If
        ' serialTimer is switched on only while waiting for each echo byte in the send loop.
        serialTimer.Enabled = False

        Threading.Thread.Sleep(1000)

        ToolStripProgressBar1.Value = 0
        ' There are 1024 records, each adding one step, so the bar stops one short of this maximum
        ' before it is reset.
        ToolStripProgressBar1.Maximum = 1025

        If UploadType = "BLOCK" Then
            ' A block upload needs a saved file because FilePath is reopened after the transfer.
            If Trim(FilePath) = "" Then
                MessageBox.Show(RM.GetString("PleaseSave", culture))
                Exit Sub
            End If
            updatedatList()
            UpdateView()
            SaveProcess()
            ToolStripBlockNumber.Text = ToolStripBlockNumber.Text
            ' The temp data for the selected block is built after saving. The status line shows
            ' the block as SelectedIndex + 1.
            CreateTempdatFile(ToolStripBlockNumber.Text)
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")"
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If
        UpdateView()

        For i = 0 To 1023
            ' The progress text is i / 10.23 rounded: record 512 shows 50% and record 1023 shows
            ' 100%.
            ToolStripStatusLabel1.Text = " " & (i / 10.23).ToString("F0", CultureInfo.InvariantCulture) & "%"
            Me.Refresh()

            Select Case i
                ' Record 0 packs settings rows 1008-1016 into 32 bytes: 16 name bytes, 6 digit
                ' bytes, a mode byte, a language byte, 6 more digit bytes and two single bytes.
                Case 0
                    ' The name is cut to 16 characters, and each character is encoded to one code
                    ' page 855 byte. Shorter names are padded with spaces (32).
                    tempStr = Mid(fVXDatFiles(1008), 1, 16)
                    CommandList.Clear()
                    For j = 1 To tempStr.Length
                        CommandList.Add(AsciiEncoding.GetBytes(Mid(tempStr, j, 1))(0))
                    Next
                    If tempStr.Length < 16 Then
                        For j = 1 To 16 - tempStr.Length
                            CommandList.Add(32)
                        Next
                    End If
                    ' Each digit is sent as its value 0-9 and any other character as 255. Fewer
                    ' than 6 characters are padded with 255, so "123" becomes 1,2,3,255,255,255.
                    tempStr = Trim(fVXDatFiles(1009))
                    For j = 1 To tempStr.Length
                        If Not (Mid(tempStr, j, 1) Like "[0-9]") Then
                            CommandList.Add(255)
                        Else
                            CommandList.Add(CInt(Mid(tempStr, j, 1)))
                        End If
                    Next
                    If tempStr.Length < 6 Then
                        For j = 1 To 6 - tempStr.Length
                            CommandList.Add(255)
                        Next
                    End If
                    tempStr = Trim(fVXDatFiles(1010))
                    ' The upper nibble is 0 for "Slave" and 16 otherwise, plus the number in row
                    ' 1011. For example, a non-Slave value with "3" gives 19.
                    If tempStr = "Slave" Then
                        TempByte = 0
                    Else
                        TempByte = 16
                    End If
                    TempByte = TempByte + CInt(Trim(fVXDatFiles(1011)))
                    CommandList.Add(TempByte)
                    tempStr = Trim(fVXDatFiles(1012))
                    ' The language goes in the upper nibble (16 per step), and row 1013 adds 0-2
                    ' in the low bits, so French with Combined gives 64 + 2 = 66. A row 1013 value
                    ' not listed adds nothing.
                    Select Case tempStr
                        Case "Italian"
                            TempByte = 16
                        Case "Spanish"
                            TempByte = 32
                        Case "Portugeuse"
                            TempByte = 48
                        Case "French"
                            TempByte = 64
                        Case "German"
                            TempByte = 80
                        Case Else
                            TempByte = 0
                    End Select
                    tempStr = Trim(fVXDatFiles(1013))
                    Select Case tempStr
                        Case "None"
                            TempByte = TempByte + 0
                        Case "Individual"
                            TempByte = TempByte + 1
                        Case "Combined"
                            TempByte = TempByte + 2
                    End Select
                    CommandList.Add(TempByte)
                    ' Row 1014 uses the same digit packing as row 1009.
                    tempStr = Trim(fVXDatFiles(1014))

                    For j = 1 To tempStr.Length
                        If Not (Mid(tempStr, j, 1) Like "[0-9]") Then
                            CommandList.Add(255)
                        Else
                            CommandList.Add(CInt(Mid(tempStr, j, 1)))
                        End If

                    Next
                    If tempStr.Length < 6 Then
                        For j = 1 To 6 - tempStr.Length
                            CommandList.Add(255)
                        Next
                    End If
                    ' Rows 1015 and 1016 hold numeric text. CByte fails on values outside 0-255.
                    TempByte = Trim(fVXDatFiles(1015))
                    CommandList.Add(CByte(TempByte))
                    TempByte = Trim(fVXDatFiles(1016))
                    CommandList.Add(CByte(TempByte))
                ' Records 1-998 take data row i - 1, a fixed-width line: code in columns 4-9, a
                ' 3-character number in 10-12, block number in 13-14, a 6-character field in 15-20
                ' and the 16-character LCD name in 21-36.
                Case 1 To 998
                    CommandList.Clear()
                    tempStr = fVXDatFiles(i - 1)
                    If UploadType = "BLOCK" Then
                        ' In block mode, a row has its name and code blanked when its block field
                        ' is blank, not numeric, or not equal to the selected index + 1. Only the
                        ' chosen block's entries carry data.
                        If Not ToolStripBlockNumber.SelectedIndex = -1 Then
                            Try
                                If Trim(Mid(tempStr, 13, 2)) = "" Then
                                    Mid(tempStr, 21, 16) = Space(16)
                                    Mid(tempStr, 4, 6) = Space(6)
                                Else
                                    If Not CInt(Trim(Mid(tempStr, 13, 2))) = (ToolStripBlockNumber.SelectedIndex + 1) Then
                                        Mid(tempStr, 21, 16) = Space(16)
                                        Mid(tempStr, 4, 6) = Space(6)
                                    End If
                                End If
                            Catch ex As Exception
                                Mid(tempStr, 21, 16) = Space(16)
                                Mid(tempStr, 4, 6) = Space(6)
                            End Try
                        End If
                    End If
                    ' The name is converted from UTF-16 to code page 855 bytes. A blank name sends
                    ' 255 as its first byte instead of a space, followed by the other 15 bytes.
                    LCDLineString = Mid(tempStr, 21, 16)
                    LCD = UnicodeEncoding.GetBytes(LCDLineString)
                    TempLCD = Encoding.Convert(UnicodeEncoding, AsciiEncoding, LCD)
                    If Trim(LCDLineString) = "" Then
                        CommandList.Add(255)
                    Else
                        CommandList.Add(TempLCD(0))
                    End If
                    For j = 1 To 15
                        CommandList.Add(TempLCD(j))
                    Next
                    LCDLineString = Mid(tempStr, 4, 6)
                    ' With Remove Letters checked in block mode, any code character above '9'
                    ' becomes a space. The result is trimmed and right-padded to 6, so "AB1234"
                    ' becomes "1234  ".
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked = True Then
                        For j = 1 To 6
                            If Asc(Mid(LCDLineString, j, 1)) > 57 Then
                                Mid(LCDLineString, j, 1) = " "
                            End If
                        Next
                        LCDLineString = Trim(LCDLineString)
                        If Not LCDLineString.Length = 6 Then
                            LCDLineString = LCDLineString + Space(6 - LCDLineString.Length)
                        End If
                    End If
                    ' Code characters are sent as follows: a space becomes 255, a character above
                    ' '9' becomes its uppercase code minus 48 ('a' or 'A' gives 17), and a digit
                    ' becomes its value.
                    For j = 1 To 6
                        If Mid(LCDLineString, j, 1) = " " Then
                            CommandList.Add(255)
                        ElseIf Asc(Mid(LCDLineString, j, 1)) > 57 Then
                            Try
                                TempString2 = Mid(LCDLineString, j, 1).ToUpper
                            Catch ex As Exception
                                TempString2 = Mid(LCDLineString, j, 1)
                            End Try

                            CommandList.Add(Asc(TempString2) - 48)
                        Else
                            CommandList.Add(Mid(LCDLineString, j, 1))
                        End If
                    Next
                    ' A blank 3-character field sends 255; otherwise its number is sent as one
                    ' byte.
                    LCDLineString = Trim(Mid(tempStr, 10, 3))

                    If LCDLineString = "" Then
                        CommandList.Add(255)
                    Else
                        CommandList.Add(CInt(LCDLineString))
                    End If

                    ' The block number defaults to 1 when the field is blank or not numeric.
                    LCDLineString = Trim(Mid(tempStr, 13, 2))

                    If LCDLineString = "" Then
                        CommandList.Add(1)
                    Else
                        Try
                            CommandList.Add(CInt(LCDLineString))
                        Catch ex As Exception
                            CommandList.Add(1)
                        End Try

                    End If
                    ' Each character of columns 15-20 sends 255 for a space and otherwise its
                    ' value as a digit.
                    LCDLineString = Mid(tempStr, 15, 6)
                    For j = 1 To 6
                        If Mid(LCDLineString, j, 1) = " " Then
                            CommandList.Add(255)
                        Else
                            CommandList.Add(Mid(LCDLineString, j, 1))
                        End If
                    Next
                    CommandList.Add(255) 'reset becomes 0xFF
                    CommandList.Add(255)
                ' Record 999 holds the row 1017 name as AscW character codes rather than code page
                ' 855, padded with spaces to 16. A blank name is 16 bytes of 255. Another 16 bytes
                ' of 255 follow.
                Case 999
                    CommandList.Clear()
                    tempStr = Mid(fVXDatFiles(1017), 1, 16)
                    CommandList.Clear()
                    If Trim(tempStr) = "" Then
                        For j = 1 To 16
                            CommandList.Add(255)
                        Next
                    Else
                        For j = 1 To tempStr.Length
                            CommandList.Add(AscW(Mid(tempStr, j, 1)))
                        Next
                        If tempStr.Length < 16 Then
                            For j = 1 To 16 - tempStr.Length
                                CommandList.Add(32)
                            Next
                        End If
                    End If

                    For j = 17 To 32
                        CommandList.Add(255)
                    Next
                Case 1000 To 1007
                    CommandList.Clear()
                    For j = 0 To 31
                        CommandList.Add(255)
                    Next
                ' Record 1008 starts with 1 when row 1018 reads "900Series" and 0 otherwise, then
                ' 31 bytes of 255.
                Case 1008
                    CommandList.Clear()
                    tempStr = Trim(fVXDatFiles(1018))
                    If tempStr = "900Series" Then
                        CommandList.Add(1)
                    Else
                        CommandList.Add(0)
                    End If
                    For j = 1 To 31
                        CommandList.Add(255)
                    Next
                Case 1009 'Ver 41
                    CommandList.Clear()

                    ' Row 1019 holds numeric text sent as a single byte in the range 0-255.
                    TempByte = Trim(fVXDatFiles(1019))
                    CommandList.Add(CByte(TempByte))

                    For j = 1 To 31
                        CommandList.Add(255)
                    Next
                Case 1010
                    CommandList.Clear()
                    tempStr = Trim(fVXDatFiles(1020))
                    ' Record 1010 starts with 1 only when row 1020 reads "Main".
                    If tempStr = "Main" Then
                        CommandList.Add(1)
                    Else
                        CommandList.Add(0)
                    End If
                    For j = 1 To 31
                        CommandList.Add(255)
                    Next
                ' Records 1011-1023 are padding of 255.
                Case Else
                    CommandList.Clear()
                    For j = 0 To 31
                        CommandList.Add(255)
                    Next

            End Select
            ' Only the first 32 entries of CommandList are sent; any beyond 32 are dropped.
            For j = 0 To 31
                CommandByte(j) = CommandList(j)
            Next

            ' Each byte is written alone, and the input buffer is emptied first, so the next byte
            ' read is the reply to this byte.
            For j = 0 To 31
                VXSerialPort.DiscardInBuffer()
                VXSerialPort.Write(CommandByte, j, 1)
                If Debug_EN = True Then
                    TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & CommandByte(j).ToString & vbNewLine
                End If
                ' The wait loop pumps UI messages while SerialTimeout is above zero and no byte
                ' has arrived. The loop never lowers SerialTimeout itself, so it ends on an
                ' arriving byte or when SerialTimeout reaches zero elsewhere.
                fVXSerial.SerialTimeout = 20
                serialTimer.Enabled = True

                Do While (fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0)
                    My.Application.DoEvents()
                Loop
                serialTimer.Enabled = False

                ' A nonzero count means a byte arrived, and that byte must equal the one sent.
                If Not fVXSerial.SerialTimeout = 0 Then
                    RecData = VXSerialPort.ReadByte
                    If Debug_EN = True Then
                        TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & RecData.ToString & vbNewLine
                    End If
                    If RecData = CommandByte(j) Then
                        Bresponse = True
                    Else
                        Bresponse = False
                    End If
                Else
                    Bresponse = False
                End If
                ' A timeout or a wrong echo stops the whole upload and reports the record index i.
                ' In block mode the saved file is reopened first.
                If Bresponse = False Then
                    MsgBox(RM.GetString("UploadError", culture) & "(" & i.ToString & ")")
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    If UploadType = "BLOCK" Then OpenRecent(FilePath)
                    UpdateView()
                    Exit Sub
                End If
            Next
            ' The bar advances one step for each record completed.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1

        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        ' After a successful transfer, block mode also reopens FilePath.
        If UploadType = "BLOCK" Then OpenRecent(FilePath)
        UpdateView()
    End Sub
End Class
