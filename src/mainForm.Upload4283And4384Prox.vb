' Two routines send the prox card list and a closing settings frame to a serial card reader, one
' 18-byte frame at a time. Each one asks whether to send every record or to clear the records
' flagged "0" in column 24. It checks the master code, stops serialTimer, then steps sp from 0 to
' 255, and each frame must be answered with &H50 before the next is built. Any other reply, or no
' reply, ends the upload with a message naming sp. Both routines share fVXDatFiles, VXSerialPort,
' the progress bar and the status label, and differ only in frame 255 and in how the reply is
' read.
Imports System
Imports System.Timers
Imports System.IO.Ports
Imports System.Threading
Imports System.Globalization

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Frame 255 here carries three settings bytes read from fVXDatFiles entries 1044, 1041 and
    ''' 1042, and the reply is the first byte waiting once any input shows up.
    ''' </summary>
    Private Sub Upload4283Prox()
        Dim TxtSt As String = ""
        Dim ByteArr() As Byte
        Dim Checksum As String = vbNullString
        Dim InpByte As Byte
        Dim ErrorFlag As Boolean
        Dim Checked3 As Boolean
        Dim BeepOff As Boolean = False
        'Uploading data to VX1 Prox card readers with SerialNumber 3, 7 or 9
        Dim i As Integer
        Dim j As Integer
        Dim CardTime As String = ""
        Dim CardNumbers As String = ""
        ErrorFlag = False
        Dim line As String = ""
        ReDim ByteArr(18 - 1)
        ErrorFlag = False
        Dim timer As Stopwatch = New Stopwatch()
        Dim ReadDelayTicks As Double
        Dim IntCardNum As Integer
        Dim ByteCardNum() As Byte
        Dim sp As Integer
        Dim Speed As Integer
        UploadSpeed.Text = UploadSpeed.Text
        ' SelectedIndex 0 to 9 maps to Speed 1 to 10, and with nothing selected (-1) Speed falls
        ' back to 1; for example, index 2 gives Speed 3 and a 9 ms gap after each byte sent.
        If (UploadSpeed.SelectedIndex >= 0) And (UploadSpeed.SelectedIndex <= 9) Then
            Speed = UploadSpeed.SelectedIndex + 1
        Else
            Speed = 1
        End If
        ' Yes leaves Checked3 False, so every record is packed as read. No sets it True, so
        ' records whose column 24 holds "0" go out as four zero bytes.
        Select Case MessageBox.Show(RM.GetString("ProxUploadAll", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            '  Diplay a dialog box to get data.
            Case DialogResult.Yes
                Checked3 = False
            Case DialogResult.No
                Checked3 = True
        End Select

        'Enquiry command
        line = "p"
        fVXSerial.SetSerialPort("LocalReceive")
        ' MasterCode is set from the trimmed text box before CheckMasterCode runs, and a True
        ' result returns before any frame is written.
        MasterCode = Trim(TBMasterCode.Text)
        If (CBool(CheckMasterCode(line)) = True) Then
            '**********************************************************
            '********  Wrong Master Code  *****************************
            '**********************************************************
            Exit Sub
        End If
        ' serialTimer stays off for the whole upload, and neither routine switches it back on.
        serialTimer.Enabled = False
        Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' Maximum 256 matches one step per frame, sp 0 through 255.
        ToolStripProgressBar1.Maximum = 256
        fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        UpdateView()
        For sp = 0 To 255
            ' sp / 2.55 gives the percent done with no decimals; for example, sp 128 shows " 50%"
            ' and sp 255 shows " 100%".
            ToolStripStatusLabel1.Text = " " & (sp / 2.55).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) & "%"
            ' The busy-waits below keep the UI thread from pumping messages, so Refresh repaints
            ' the form synchronously to show the new percent.
            Me.Refresh()
            Select Case sp
                Case 0 To 249
                    ' Frames 0 to 249 each pack four records from fVXDatFiles at 4*sp+j+5000, so
                    ' sp 0 reads 5000..5003 and sp 249 reads 5996..5999, 1000 records in all.
                    ' Record j fills bytes j*4 to j*4+3.
                    For j = 0 To 3
                        TxtSt = fVXDatFiles(4 * sp + j + 5000)
                        '**********************************************************
                        '********  Format:  a * yymmdd hh:mm 0 0 0 0 cccc *********
                        '**********************************************************
                        If ((Mid(TxtSt, 24, 1) = "0") And (Checked3 = True)) Then
                            ' Delete a Special Card 
                            ByteArr(j * 4 + 3) = 0
                            ByteArr(j * 4 + 2) = 0
                            ByteArr(j * 4 + 1) = 0
                            ByteArr(j * 4 + 0) = 0
                        Else
                            ' Columns 8 to 15 (Mid is 1-based) give the number packed into bytes
                            ' j*4+3 and j*4+2, and a blank or non-numeric field sends zeros.
                            If (Trim(Mid(TxtSt, 8, 8))) = "" Or (IsNumeric(Mid(TxtSt, 8, 8)) = False) Then
                                ByteArr(j * 4 + 3) = 0
                                ByteArr(j * 4 + 2) = 0
                            Else

                                IntCardNum = CInt(Trim(Mid(TxtSt, 8, 8)))
                                ' BitConverter returns the Int32 low byte first on a little-endian
                                ' machine, so only the low 16 bits are sent, low byte at the lower
                                ' index. For example, 1234 (&H04D2) gives &HD2 at j*4+2 and &H04
                                ' at j*4+3, while 70000 (&H11170) sends &H70 and &H11.
                                ByteCardNum = BitConverter.GetBytes(IntCardNum)
                                ByteArr(j * 4 + 3) = ByteCardNum(1)
                                ByteArr(j * 4 + 2) = ByteCardNum(0)

                            End If
                            ' Columns 16 to 23 fill bytes j*4+1 and j*4+0 the same way.
                            If (Trim(Mid(TxtSt, 16, 8))) = "" Or (IsNumeric(Mid(TxtSt, 16, 8)) = False) Then
                                ByteArr(j * 4 + 1) = 0
                                ByteArr(j * 4 + 0) = 0
                            Else
                                IntCardNum = CInt(Trim(Mid(TxtSt, 16, 8)))
                                ByteCardNum = BitConverter.GetBytes(IntCardNum)
                                ByteArr(j * 4 + 1) = ByteCardNum(1)
                                ByteArr(j * 4 + 0) = ByteCardNum(0)
                            End If
                        End If
                    Next
                ' Frame 255 carries settings instead of cards.
                Case 255
                    'Special Code:
                    'b 1
                    'A 1
                    'B 0,1,2
                    '******************************************
                    '****   Special Code for Prox 468    ******
                    '******************************************
                    TxtSt = Mid(fVXDatFiles(1044), 1, 1)
                    ' Byte 0 is 1 only when the first character of entry 1044 is "1", and byte 1
                    ' is set the same way from entry 1041.
                    If TxtSt = "1" Then
                        ByteArr(0) = 1
                    Else
                        ByteArr(0) = 0
                    End If
                    TxtSt = Mid(fVXDatFiles(1041), 1, 1)
                    If TxtSt = "1" Then
                        ByteArr(1) = 1
                    Else
                        ByteArr(1) = 0
                    End If
                    ' Entry 1042, trimmed, maps "0" to 1, "2" to 2, and anything else (including
                    ' "1") to 0.
                    TxtSt = Trim(fVXDatFiles(1042))
                    If TxtSt = "0" Then
                        ByteArr(2) = 1
                    ElseIf TxtSt = "2" Then
                        ByteArr(2) = 2
                    Else
                        ByteArr(2) = 0
                    End If
                    ' The unused tail of the settings frame, bytes 3 to 15, is padded with &HFF.
                    For i = 3 To 15
                        ByteArr(i) = &HFF
                    Next
                ' Frames 250 to 254 carry no data and are sent as sixteen &HFF bytes.
                Case Else
                    For i = 0 To 15
                        ByteArr(i) = &HFF
                    Next
            End Select

            '****************************************
            '****************************************
            '****    Send 18 bytes to Reader     ****
            '****************************************
            '****************************************
            IntCardNum = 0
            ' The checksum is the plain sum of bytes 0 to 15 with only its low byte kept; for
            ' example, sixteen &HFF add to 4080 (&HFF0), so byte 16 becomes &HF0.
            For i = 0 To 15
                IntCardNum = IntCardNum + ByteArr(i)
            Next
            Dim CardNumBuff() As Byte
            CardNumBuff = BitConverter.GetBytes(IntCardNum)
            ByteArr(16) = CardNumBuff(0)
            ' Byte 17 is always 13, a carriage return ending the frame.
            ByteArr(17) = 13
            Try
                ' Input still waiting is dropped before writing, so the byte read afterwards comes
                ' after this frame went out.
                If VXSerialPort.BytesToRead > 0 Then
                    '*************************************
                    '*************************************
                    '****   Discard In Buffer         ****
                    '*************************************
                    '*************************************
                    VXSerialPort.DiscardInBuffer()
                End If

                ' Bytes go out one Write call at a time, each followed by a spin wait, and with
                ' Debug_EN each sent byte is logged to TBDebug with a timestamp.
                For i = 0 To 17
                    VXSerialPort.Write(ByteArr, i, 1)
                    If Debug_EN Then
                        'Add the value to TBDebug
                        TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & ByteArr(i).ToString & vbCrLf
                    End If
                    ' Stopwatch.Frequency * 0.000001 * 3000 is the tick count for 3 ms, scaled by
                    ' Speed, so one 18-byte frame takes at least 54 ms at Speed 1 and 540 ms at
                    ' Speed 10.
                    ReadDelayTicks = Stopwatch.Frequency * 0.000001 * 3000 * Speed 'delay 3ms * speed
                    timer.Restart()
                    While (timer.ElapsedTicks < ReadDelayTicks)
                    End While
                    timer.Stop()
                Next i
                ' This spins for up to one second until the reader sends anything, ending early as
                ' soon as BytesToRead is above zero.
                ReadDelayTicks = Stopwatch.Frequency * 0.001 * 1000 '1000ms
                timer.Restart()
                While (timer.ElapsedTicks < ReadDelayTicks) And (VXSerialPort.BytesToRead <= 0)
                End While
                timer.Stop()
                If (VXSerialPort.BytesToRead <> 0) Then
                    InpByte = CByte(VXSerialPort.ReadByte)
                    If Debug_EN Then
                        'Add the value to TBDebug
                        TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & InpByte.ToString() & vbCrLf
                    End If
                    ' Only &H50 lets the upload go on, since ErrorFlag True means success here;
                    ' &H46, any other byte, or silence leaves it False.
                    If InpByte = &H50 Then      'response to the program mode
                        ErrorFlag = True
                    ElseIf InpByte = &H46 Then      'response to the program mode
                        '**********************************************************
                        '********  Wrong Master Code  *****************************
                        '**********************************************************
                        ErrorFlag = False
                    Else
                        ErrorFlag = False
                    End If
                Else
                    ErrorFlag = False
                End If
            Catch ex As Exception
                ' Any serial exception ends the upload at once and marks the link offline, and on
                ' this path the progress bar and labels keep their last values.
                MsgBox(RM.GetString("ComLost", culture))
                fVXSerial.OnlineStatus = False
                Exit Sub
            End Try

            '*************************************
            '*************************************
            '****    waiting for 5 words        ****
            '*************************************
            '*************************************
            ReadDelayTicks = Stopwatch.Frequency * 0.001 * (5 * UploadWordDelay)
            ' After each reply the code spins another 5 * UploadWordDelay milliseconds before
            ' judging the result or building the next frame.
            timer.Restart()
            While (timer.ElapsedTicks < ReadDelayTicks)
            End While
            timer.Stop()
            ' A failed frame stops the upload, reports sp so the failing frame is known, and
            ' clears the progress display; frames already sent are not resent.
            If ErrorFlag = False Then
                MsgBox(RM.GetString("UploadError", culture) & "(" & sp.ToString & ")")

                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' The bar advances only after a frame is answered with &H50.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next sp
        ' This is reached only when all 256 frames were answered with &H50.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub
    ''' <summary>
    ''' Frame layout and pacing are the same as in Upload4283Prox, but frame 255 fixes bytes 0 and 1
    ''' at zero, and the reply is read after an extra pause with zero bytes skipped.
    ''' </summary>
    Private Sub Upload4384Prox()
        Dim TxtSt As String = ""
        Dim ByteArr() As Byte
        Dim Checksum As String = vbNullString
        Dim ReadByteCount As Integer
        Dim InpByte As Byte
        Dim ErrorFlag As Boolean
        Dim Checked3 As Boolean
        Dim BeepOff As Boolean = False
        'Uploading data to VX1 Prox card readers with SerialNumber 4, 6 or 8
        Dim i As Integer
        Dim j As Integer
        Dim CardTime As String = ""
        Dim CardNumbers As String = ""
        ErrorFlag = False
        Dim line As String = ""
        ReDim ByteArr(18 - 1)
        ErrorFlag = False
        Dim timer As Stopwatch = New Stopwatch()
        Dim ReadDelayTicks As Double
        Dim IntCardNum As Integer
        Dim ByteCardNum() As Byte
        Dim sp As Integer
        Dim Speed As Integer
        UploadSpeed.Text = UploadSpeed.Text
        If (UploadSpeed.SelectedIndex >= 0) And (UploadSpeed.SelectedIndex <= 9) Then
            Speed = UploadSpeed.SelectedIndex + 1
        Else
            Speed = 1
        End If
        Select Case MessageBox.Show(RM.GetString("ProxUploadAll", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            '  Diplay a dialog box to get data.
            Case DialogResult.Yes
                Checked3 = False
            Case DialogResult.No
                Checked3 = True
        End Select

        'Enquiry command
        line = "p"
        ' MasterCode is set before SetSerialPort here, the reverse of the order above, and both
        ' happen before CheckMasterCode.
        MasterCode = Trim(TBMasterCode.Text)
        fVXSerial.SetSerialPort("LocalReceive")
        If (CBool(CheckMasterCode(line)) = True) Then
            '**********************************************************
            '********  Wrong Master Code  *****************************
            '**********************************************************
            Exit Sub
        End If

        serialTimer.Enabled = False
        Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 256
        fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        UpdateView()
        For sp = 0 To 255
            ToolStripStatusLabel1.Text = " " & (sp / 2.55).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) & "%"
            Me.Refresh()
            Select Case sp
                Case 0 To 249
                    For j = 0 To 3
                        TxtSt = fVXDatFiles(4 * sp + j + 5000)
                        '**********************************************************
                        '********  Format:  a * yymmdd hh:mm 0 0 0 0 cccc *********
                        '**********************************************************
                        If ((Mid(TxtSt, 24, 1) = "0") And (Checked3 = True)) Then
                            ' Delete a Special Card 
                            ByteArr(j * 4 + 3) = 0
                            ByteArr(j * 4 + 2) = 0
                            ByteArr(j * 4 + 1) = 0
                            ByteArr(j * 4 + 0) = 0
                        Else
                            If (Trim(Mid(TxtSt, 8, 8))) = "" Or (IsNumeric(Mid(TxtSt, 8, 8)) = False) Then
                                ByteArr(j * 4 + 3) = 0
                                ByteArr(j * 4 + 2) = 0
                            Else

                                IntCardNum = CInt(Trim(Mid(TxtSt, 8, 8)))
                                ByteCardNum = BitConverter.GetBytes(IntCardNum)
                                ByteArr(j * 4 + 3) = ByteCardNum(1)
                                ByteArr(j * 4 + 2) = ByteCardNum(0)

                            End If
                            If (Trim(Mid(TxtSt, 16, 8))) = "" Or (IsNumeric(Mid(TxtSt, 16, 8)) = False) Then
                                ByteArr(j * 4 + 1) = 0
                                ByteArr(j * 4 + 0) = 0
                            Else
                                IntCardNum = CInt(Trim(Mid(TxtSt, 16, 8)))
                                ByteCardNum = BitConverter.GetBytes(IntCardNum)
                                ByteArr(j * 4 + 1) = ByteCardNum(1)
                                ByteArr(j * 4 + 0) = ByteCardNum(0)
                            End If
                        End If
                    Next
                Case 255
                    '******************************************
                    '****   Special Code for Prox 469    ******
                    '******************************************
                    ByteArr(0) = 0
                    ' Byte 2 follows entry 1042 as in Upload4283Prox; for example, "0" gives 1 and
                    ' "1" gives 0.
                    ByteArr(1) = 0
                    TxtSt = Trim(fVXDatFiles(1042))
                    If TxtSt = "0" Then
                        ByteArr(2) = 1
                    ElseIf TxtSt = "2" Then
                        ByteArr(2) = 2
                    Else
                        ByteArr(2) = 0
                    End If
                    For i = 3 To 15
                        ByteArr(i) = &HFF
                    Next
                Case Else
                    For i = 0 To 15
                        ByteArr(i) = &HFF
                    Next
            End Select

            '****************************************
            '****************************************
            '****    Send 18 bytes to Reader     ****
            '****************************************
            '****************************************
            IntCardNum = 0
            For i = 0 To 15
                IntCardNum = IntCardNum + ByteArr(i)
            Next
            Dim CardNumBuff() As Byte
            CardNumBuff = BitConverter.GetBytes(IntCardNum)
            ByteArr(16) = CardNumBuff(0)
            ByteArr(17) = 13
            Try
                If VXSerialPort.BytesToRead > 0 Then
                    '*************************************
                    '*************************************
                    '****   Discard In Buffer         ****
                    '*************************************
                    '*************************************
                    VXSerialPort.DiscardInBuffer()
                End If

                For i = 0 To 17
                    VXSerialPort.Write(ByteArr, i, 1)
                    If Debug_EN Then
                        'Add the value to TBDebug
                        TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & ByteArr(i).ToString & vbCrLf
                    End If
                    ReadDelayTicks = Stopwatch.Frequency * 0.000001 * 3000 * Speed 'delay 3ms * speed
                    timer.Restart()
                    While (timer.ElapsedTicks < ReadDelayTicks)
                    End While
                    timer.Stop()
                Next i
                '*************************************
                '*************************************
                '****   Read until new InBuffer   ****
                '*************************************
                '*************************************
                ReadDelayTicks = Stopwatch.Frequency * 0.001 * 1000 '1000ms
                timer.Restart()
                While (timer.ElapsedTicks < ReadDelayTicks) And (VXSerialPort.BytesToRead <= 0)
                End While
                timer.Stop()
                ' Once the first byte appears, a further 3 ms * Speed pause lets the rest of the
                ' reply arrive before reading.
                ReadDelayTicks = Stopwatch.Frequency * 0.000001 * 3000 * Speed 'delay 3ms * speed
                timer.Restart()
                While (timer.ElapsedTicks < ReadDelayTicks)
                End While
                timer.Stop()

                If (VXSerialPort.BytesToRead <> 0) Then
                    ' BytesToRead is taken once as the loop bound, and zero bytes are skipped
                    ' until the first nonzero byte ends the loop. If every waiting byte is zero,
                    ' InpByte stays 0 and the frame counts as failed.
                    For ReadByteCount = 1 To VXSerialPort.BytesToRead
                        InpByte = CByte(VXSerialPort.ReadByte)
                        If InpByte > 0 Then Exit For
                    Next
                    If Debug_EN Then
                        'Add the value to TBDebug
                        TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & InpByte.ToString() & vbCrLf
                    End If
                    If InpByte = &H50 Then      'response to the program mode
                        ErrorFlag = True
                    ElseIf InpByte = &H46 Then      'response to the program mode
                        '**********************************************************
                        '********  Wrong Master Code  *****************************
                        '**********************************************************
                        ErrorFlag = False
                    Else
                        ErrorFlag = False
                    End If
                Else
                    ErrorFlag = False
                End If
            Catch ex As Exception
                MsgBox(RM.GetString("ComLost", culture))
                fVXSerial.OnlineStatus = False
                Exit Sub
            End Try

            '*************************************
            '*************************************
            '****    waiting for 5 words        ****
            '*************************************
            '*************************************
            ReadDelayTicks = Stopwatch.Frequency * 0.001 * (5 * UploadWordDelay)
            timer.Restart()
            While (timer.ElapsedTicks < ReadDelayTicks)
            End While
            timer.Stop()
            ' The same stop-and-report handling as in Upload4283Prox applies, with sp naming the
            ' rejected frame.
            If ErrorFlag = False Then
                MsgBox(RM.GetString("UploadError", culture) & "(" & sp.ToString & ")")

                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' One step is added per accepted frame, so a full run reaches 256 just before the
            ' reset below.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next sp
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub

End Class
