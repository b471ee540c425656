' Builds the radio's memory image as 48 words of 32 bytes and sends it over the serial port. The
' words come from fVXDatFiles records and UI settings. After a master-code check passes, each word
' is split into two 18-byte frames: 16 data bytes, a one-byte checksum and a carriage return.
' Bytes are written one at a time with a busy-wait between them, and each frame must be answered
' with "P" before the next is sent. Any failed frame stops the whole upload and resets the
' progress display.
Imports Microsoft.Win32
Imports System.Threading
Imports System.IO.Ports
Imports System.Text
Imports System.Globalization
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    Private Sub Upload4283(ByVal UploadType As String)
        Dim LoopWord As Integer
        Dim LoopBit As Integer
        Dim LoopBlock As Integer
        Dim TempString As String = ""
        Dim SendBytes As Byte()
        Dim CheckSum As Integer
        Dim CheckSumBytes As Byte()
        Dim ReceiveByte As Byte
        Dim Ack As Boolean
        Dim MasterCodeFailed As Boolean
        Dim WaitTime As Double
        Dim DelayWatch As Stopwatch
        Dim tempCharBytes As Byte()
        Dim tempUnicodeBytes As Byte()
        Dim tempConvertedBytes As Byte()
        Dim tempPrio As Integer
        Dim tempProgramBlock As String = ""
        Dim tempRecord As String
        Dim inputRecoord As String
        Dim tempBlockID As String = ""

        Ack = False
        ReDim SendBytes(31)
        ReDim tempCharBytes(17)
        DelayWatch = New Stopwatch
        ' Code page 855 gives one byte per character, which the 16-byte text field in words 1 to
        ' 42 relies on.
        Dim cp As Encoding = Encoding.GetEncoding(855)
        Dim unicode As Encoding = Encoding.Unicode

        UploadSpeed.Text = UploadSpeed.Text

        ' Maps the speed list's indexes 0 to 9 to a delay multiplier of 1 to 10; no selection or
        ' any other index falls back to 1.
        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
            tempPrio = UploadSpeed.SelectedIndex + 1
        Else
            tempPrio = 1
        End If


        TempString = "t"
        ' The port mode is set and the master code checked before anything is sent; if the check
        ' fails, the method returns without touching the UI.
        fVXSerial.SetSerialPort("LocalReceive")
        MasterCodeFailed = CheckMasterCode(TempString)

        If MasterCodeFailed = True Then
            Exit Sub
        End If
        ' Stops the serial timer and pauses one second so the timer's polling cannot mix its
        ' traffic into the upload stream.
        serialTimer.Enabled = False
        Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 48
        If UploadType = "BLOCK" Then
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) + " (" + RM.GetString("BlockID", culture) + " " + (ToolStripBlockNumber.SelectedIndex + 1).ToString() + ")"
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If

        UpdateView()
        For LoopWord = 0 To 47
            ' Dividing by 0.47 scales word 47 to 100%; for example, word 23 shows 49%.
            ToolStripStatusLabel1.Text = " " + (LoopWord / 0.47).ToString("F0", CultureInfo.InvariantCulture) + "%"
            If LoopWord Mod 5 = 0 Then Refresh()
            Select Case LoopWord
                'DisplayCodes
                Case 0
                    'fill empty prog word with 20 and free space with FF
                    For LoopBit = 0 To 15
                        SendBytes(LoopBit) = &H20
                    Next LoopBit
                    For LoopBit = 16 To 21
                        SendBytes(LoopBit) = &HFF
                    Next LoopBit
                    ' Word 0 starts from a base of 0 for "Slave" or 16 otherwise, then adds record
                    ' 1011 through implicit string-to-number conversion. For example, a non-Slave
                    ' setting with "3" stores 19.
                    TempString = Trim(fVXDatFiles(1010))
                    If TempString = "Slave" Then
                        CheckSum = 0
                    Else
                        CheckSum = 16
                    End If
                    CheckSum = CheckSum + Trim(fVXDatFiles(1011))
                    SendBytes(22) = CheckSum
                    SendBytes(23) = &HFF

                    'Set display codes
                    TempString = Trim(fVXDatFiles(1014))
                    ' Each digit of the display code becomes its numeric value in bytes 24 onward,
                    ' and any non-digit becomes &HFF.
                    For LoopBit = 1 To TempString.Length
                        If Not (Mid(TempString, LoopBit, 1) Like "[0-9]") Then
                            SendBytes(LoopBit + 23) = &HFF
                        Else
                            SendBytes(LoopBit + 23) = CInt(Mid(TempString, LoopBit, 1))
                        End If
                    Next LoopBit
                    'insert &HFF if codes<6
                    If TempString.Length < 6 Then
                        For LoopBit = 1 To 6 - TempString.Length
                            SendBytes(LoopBit + 23 + TempString.Length) = &HFF
                        Next LoopBit
                    End If

                    CheckSum = Trim(fVXDatFiles(1015))
                    SendBytes(30) = CheckSum
                    CheckSum = Trim(fVXDatFiles(1016))
                    SendBytes(31) = CheckSum

                Case 1 To 42
                    ' Words 1 to 42 carry records 0 to 41.
                    TempString = fVXDatFiles(LoopWord - 1)
                    If UploadType = "BLOCK" Then
                        ' In block mode, a record whose block column (characters 13 and 14) is
                        ' blank, unparseable or not the selected block gets its text and ID
                        ' blanked, so it uploads as an empty slot.
                        If ToolStripBlockNumber.SelectedIndex <> -1 Then
                            Try
                                If Trim(Mid(TempString, 13, 2)) = "" Then
                                    Mid(TempString, 21, 16) = Space(16)
                                    Mid(TempString, 4, 6) = Space(6)
                                ElseIf CInt(Trim(Mid(TempString, 13, 2))) <> (ToolStripBlockNumber.SelectedIndex + 1) Then
                                    Mid(TempString, 21, 16) = Space(16)
                                    Mid(TempString, 4, 6) = Space(6)
                                End If
                            Catch ex As Exception
                                Mid(TempString, 21, 16) = Space(16)
                                Mid(TempString, 4, 6) = Space(6)
                            End Try
                        End If
                    End If
                    tempProgramBlock = Mid(TempString, 21, 16)

                    tempBlockID = Mid(TempString, 4, 6)

                    tempUnicodeBytes = unicode.GetBytes(tempProgramBlock)

                    tempConvertedBytes = Encoding.Convert(unicode, cp, tempUnicodeBytes)

                    ' An all-blank text field is marked with &HFF in byte 0; bytes 1 to 15 still
                    ' carry the converted spaces.
                    If Trim(tempProgramBlock) = "" Then
                        SendBytes(0) = &HFF
                    Else
                        SendBytes(0) = tempConvertedBytes(0)
                    End If
                    For LoopBit = 1 To 15
                        SendBytes(LoopBit) = tempConvertedBytes(LoopBit)
                    Next LoopBit

                    ' With letter removal on, every character above "9" (code 57) is dropped, and
                    ' the ID is trimmed and right-padded back to six characters.
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked = True Then
                        For LoopBit = 1 To 6
                            If Asc(Mid(tempBlockID, LoopBit, 1)) > 57 Then
                                Mid(tempBlockID, LoopBit, 1) = " "
                            End If
                        Next LoopBit

                        tempBlockID = Trim(tempBlockID)
                        If tempBlockID.Length <> 6 Then
                            tempBlockID = tempBlockID + Space(6 - tempBlockID.Length)
                        End If
                    End If

                    ' Block ID characters go to bytes 16 to 21. A space becomes &HFF, a digit
                    ' becomes its value, and a higher character is uppercased and offset by 48, so
                    ' "A" (65) becomes 17.
                    For LoopBit = 1 To 6
                        If Mid(tempBlockID, LoopBit, 1) = " " Then
                            SendBytes(LoopBit + 15) = &HFF
                        ElseIf Asc(Mid(tempBlockID, LoopBit, 1)) > 57 Then
                            Try
                                tempRecord = Mid(tempBlockID, LoopBit, 1).ToUpper
                            Catch ex As Exception
                                tempRecord = Mid(tempBlockID, LoopBit, 1)
                            End Try
                            SendBytes(LoopBit + 15) = Asc(tempRecord) - 48
                        Else
                            SendBytes(LoopBit + 15) = Mid(tempBlockID, LoopBit, 1)
                        End If
                    Next LoopBit

                    ' Characters 10 to 12 give byte 22; a blank, unparseable or over-255 value
                    ' becomes &HFF.
                    Try
                        inputRecoord = Trim(Mid(TempString, 10, 3))
                        If inputRecoord = "" Then
                            SendBytes(22) = &HFF
                        ElseIf CInt(inputRecoord) > 255 Then
                            SendBytes(22) = &HFF
                        Else
                            SendBytes(22) = CInt(inputRecoord)
                        End If
                    Catch ex As Exception
                        SendBytes(22) = &HFF
                    End Try

                    ' Characters 13 to 14 hold the block number; a blank defaults to block 1.
                    inputRecoord = Trim(Mid(TempString, 13, 2))
                    If inputRecoord = "" Then
                        SendBytes(23) = &H1
                    Else
                        SendBytes(23) = CInt(inputRecoord)
                    End If
                    'Fill empty word
                    For LoopBit = 24 To 29
                        SendBytes(LoopBit) = &HFF
                    Next LoopBit
                    SendBytes(30) = &HFF
                    SendBytes(31) = &HFF

                ' Word 46 carries a single flag: 1 when record 1020 reads "Main", otherwise 0.
                Case 46
                    TempString = Trim(fVXDatFiles(1020))
                    If TempString = "Main" Then
                        SendBytes(0) = &H1
                    Else
                        SendBytes(0) = &H0
                    End If
                    For LoopBit = 1 To 31
                        SendBytes(LoopBit) = &HFF
                    Next LoopBit


                ' Word 47 takes its flag from the first character of record 1045.
                Case 47
                    TempString = Mid(fVXDatFiles(1045), 1, 1)
                    If TempString = "1" Then
                        SendBytes(0) = &H1
                    Else
                        SendBytes(0) = &H0
                    End If
                    For LoopBit = 1 To 31
                        SendBytes(LoopBit) = &HFF
                    Next LoopBit

                ' Words 43 to 45 match no case and are sent entirely as &HFF.
                Case Else
                    For LoopBit = 0 To 31
                        SendBytes(LoopBit) = &HFF
                    Next LoopBit

            End Select


            ' Each word goes out as two frames, bytes 0 to 15 and then bytes 16 to 31.
            For LoopBlock = 0 To 31 Step 16
                CheckSum = 0
                For LoopBit = 0 To 15
                    tempCharBytes(LoopBit) = SendBytes(LoopBit + LoopBlock)
                    CheckSum = CheckSum + SendBytes(LoopBit + LoopBlock)

                Next LoopBit
                ' Only the first byte of the integer sum is sent, which is the low byte on
                ' little-endian hosts. Sixteen &HFF bytes sum to 4080 (&HFF0), so the frame's
                ' checksum byte is &HF0.
                CheckSumBytes = BitConverter.GetBytes(CheckSum)
                tempCharBytes(16) = CheckSumBytes(0)


                tempCharBytes(17) = 13

                Try

                    ' Stale input is discarded so that the byte read after this frame is the reply
                    ' to this frame.
                    If VXSerialPort.BytesToRead > 0 Then
                        VXSerialPort.DiscardInBuffer()
                    End If
                    For LoopBit = 0 To 17
                        VXSerialPort.Write(tempCharBytes, LoopBit, 1)
                        If Debug_EN = True Then
                            TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " >>> " + tempCharBytes(LoopBit).ToString() + vbCrLf
                        End If
                        ' The delay is 3 ms per byte times the speed multiplier; a multiplier of 3
                        ' waits 9 ms after every byte.
                        WaitTime = Stopwatch.Frequency * (0.000001) * 3000 * tempPrio
                        DelayWatch.Restart()
                        Do Until DelayWatch.ElapsedTicks >= WaitTime

                        Loop
                        DelayWatch.Stop()
                    Next LoopBit
                    ' Waits up to one second for the first reply byte and leaves the wait as soon
                    ' as one arrives.
                    WaitTime = Stopwatch.Frequency * 0.001 * 1000
                    DelayWatch.Restart()
                    Do Until DelayWatch.ElapsedTicks >= WaitTime Or VXSerialPort.BytesToRead > 0


                    Loop
                    DelayWatch.Stop()
                    If VXSerialPort.BytesToRead <> 0 Then
                        ReceiveByte = VXSerialPort.ReadByte()
                        If Debug_EN = True Then
                            TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + ReceiveByte.ToString() + vbCrLf
                        End If
                        ' Only "P" counts as an acknowledgement; "F", any other byte or no reply
                        ' all leave Ack False.
                        If ReceiveByte = Asc("P") Then
                            Ack = True
                        ElseIf ReceiveByte = Asc("F") Then
                            Ack = False
                        Else
                            Ack = False
                        End If
                    Else
                        Ack = False
                    End If
                Catch ex As Exception
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    Exit Sub
                End Try

                'v4.02 Delay betwen words
                WaitTime = Stopwatch.Frequency * (0.001) * (5 * UploadWordDelay)
                DelayWatch.Restart()
                Do Until DelayWatch.ElapsedTicks >= WaitTime


                Loop
                DelayWatch.Stop()
                'v4.02 check if ACK
                If Ack = False Then
                    MsgBox(RM.GetString("UploadError", culture) + "(" + LoopWord.ToString() + ")")
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If

            Next LoopBlock
            ' The progress bar advances once per word, only after both of its frames are
            ' acknowledged, matching the maximum of 48.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next LoopWord
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub

End Class
