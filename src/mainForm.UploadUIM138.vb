' Uploads a channel and settings image to the radio over VXSerialPort as 256 blocks of 32 bytes,
' each sent as two 18-byte packets. After a 't' handshake through SendByte, each block is built in
' buffer1 from fVXDatFiles and split into 16-byte halves in buffer2, each followed by a checksum
' byte and a carriage return. Packets are written one byte at a time with a pacing delay. Each
' half waits for a one-byte reply and is retried up to three times, and a failure on any block
' stops the upload. The "BLOCK" upload type sends only the channels of the block chosen in
' ToolStripBlockNumber and blanks the others.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------------------------------------------------
    'PUBLIC VARIABLES
    '------------------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------------------
    'UPLOAD DAT FILES TO RADIO
    '------------------------------------------------------------------------------------------------------------
    Private Sub UploadUIM138(ByVal UploadType As String)
        Dim sendtxt As String = ""
        ' Holds one packet: 16 data bytes, a checksum byte at index 16 and 13 (carriage return) at
        ' index 17.
        Dim buffer2(17) As Byte
        Dim ChecksumBytes() As Byte
        Dim pcheck As Boolean
        Dim ReplyByte As Byte
        Dim SerialReady As Boolean = False
        Dim PanelReady As Boolean = False
        ' Collects the bytes of the current block. Every branch of the block Select must leave
        ' exactly 32 entries, because both halves read indexes 0 to 31.
        Dim buffer1 As List(Of Byte)
        Dim chksum As Integer
        Dim f As Integer
        Dim line As String = ""
        Dim id As String
        Dim txt As String = ""
        Dim temp As Integer
        Dim HalfOffset As Integer

        SerialReady = False
        ReDim buffer2(17)
        buffer1 = New List(Of Byte)
        PanelReady = False
        pcheck = False
        sendtxt = "t"

        ' The handshake packet carries only 't' in its first byte; the rest of the freshly
        ' dimensioned buffer2 stays zero.
        buffer2(0) = Asc(sendtxt)

        fVXSerial.SetSerialPort("LocalReceive")
        SerialReady = False
        PanelReady = False
        SendByte(SerialReady, PanelReady, buffer2) 'reset serial port and wait for radio

        ' Both flags are read back after the handshake call. If either is False, the status is
        ' reset and nothing is sent.
        If SerialReady = False Or PanelReady = False Then
            MessageBox.Show(RM.GetString("PanelDidNotRespond", culture))
            ToolStripProgressBar1.Value = 0
            fVXSerial.InfoStatus = ""
            UpdateView()
            Exit Sub
        End If

        'Stop serial timer until the entire routine is ready.
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' One progress step per block. The bar is advanced only after both halves of a block are
        ' acknowledged.
        ToolStripProgressBar1.Maximum = 256
        If UploadType = "BLOCK" Then fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")" Else fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        UpdateView()

        For block = 0 To 255 'loop through all blocks
            ' block / 2.55 maps 0-255 onto 0-100, so block 128 shows 50% and block 255 shows 100%.
            ' The label shows the block about to be sent, not the last one finished.
            ToolStripStatusLabel1.Text = " " & (block / 2.55).ToString("F0", Globalization.CultureInfo.InvariantCulture) & "%"
            Me.Refresh()
            Select Case block
                ' Blocks 0 to 179 are channel records, one per fVXDatFiles line. Each is packed as
                ' 16 name bytes, 6 frequency bytes, power, block number, 6 type bytes and 2 spare
                ' bytes, 32 in all.
                Case 0 To 179
                    buffer1.Clear()
                    line = fVXDatFiles(block)
                    ' In BLOCK mode, a channel whose block field is blank, unreadable or not the
                    ' selected block (SelectedIndex + 1) has its name and frequency blanked, so
                    ' those fields go out as 0xFF bytes. Power, block and type are still sent.
                    If UploadType = "BLOCK" Then
                        If Not (ToolStripBlockNumber.SelectedIndex = -1) Then
                            Try
                                If Trim(Mid(line, 13, 2)) = "" Then
                                    Mid(line, 21, 16) = Space(16) 'WRITE EMPTY NAME
                                    Mid(line, 4, 6) = Space(6) 'WRITE EMPTY FREQ
                                ElseIf Not CInt(Trim(Mid(line, 13, 2))) = (ToolStripBlockNumber.SelectedIndex + 1) Then
                                    Mid(line, 21, 16) = Space(16) 'WRITE EMPTY NAME
                                    Mid(line, 4, 6) = Space(6) 'WRITE EMPTY FREQ
                                End If
                            Catch ex As Exception
                                Mid(line, 21, 16) = Space(16) 'WRITE EMPTY NAME
                                Mid(line, 4, 6) = Space(6) 'WRITE EMPTY FREQ
                            End Try
                        End If
                    End If
                    pcheck = True
                    'PROGRAM NAME
                    txt = Mid(line, 21, 16)
                    ' A blank name is sent as sixteen 0xFF bytes; otherwise each character is sent
                    ' as its character code.
                    If Trim(txt) = "" Then
                        For f = 1 To 16
                            buffer1.Add(255)
                        Next
                    Else
                        For f = 1 To 16
                            buffer1.Add(AscW(Mid(txt, f, 1)))
                        Next
                    End If
                    txt = Mid(line, 4, 6) 'FREQUENCY

                    ' With letter removal on, any frequency character above '9' becomes a space,
                    ' then the text is trimmed and padded back to six. For example "12A4  "
                    ' becomes "12 4" and then "12 4  ".
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked = True Then
                        For f = 1 To 6
                            If Asc(Mid(txt, f, 1)) > 57 Then Mid(txt, f, 1) = " "
                        Next
                        txt = Trim(txt)
                        If Not txt.Length = 6 Then
                            txt &= Space(6 - txt.Length)
                        End If
                    End If

                    ' Spaces become 0xFF, and digits are sent as their numeric value 0-9 through
                    ' the string-to-byte conversion. Characters above '9' are uppercased and sent
                    ' as their code minus 48, so 'a' or 'A' becomes 17.
                    For f = 1 To 6
                        If Mid(txt, f, 1) = " " Then
                            buffer1.Add(255)
                        Else
                            If Asc(Mid(txt, f, 1)) > 57 Then
                                Try
                                    id = Mid(txt, f, 1).ToUpper
                                Catch ex As Exception
                                    id = Mid(txt, f, 1)
                                End Try
                                buffer1.Add(Asc(id) - 48)
                            Else
                                buffer1.Add(Mid(txt, f, 1))
                            End If
                        End If
                    Next
                    ' Power above 255 or not a number is sent as 255. A negative value fails the
                    ' Byte conversion inside the Try and also ends up as 255.
                    Try
                        txt = Trim(Mid(line, 10, 3)) 'POWER LEVEL
                        If txt = "" Then
                            buffer1.Add(255)
                        ElseIf CInt(txt) > 255 Then
                            buffer1.Add(255)
                        Else
                            buffer1.Add(CInt(txt))
                        End If
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    txt = Trim(Mid(line, 13, 2)) 'BLOCK
                    ' An empty or unreadable block number is sent as block 1.
                    If txt = "" Then
                        buffer1.Add(1)
                    Else
                        ' A value above 255 or below 0 fails the Byte conversion and also falls
                        ' back to block 1.
                        Try
                            buffer1.Add(CInt(txt))
                        Catch ex As Exception
                            buffer1.Add(1)
                        End Try
                    End If
                    ' Type characters go through the same string-to-byte conversion as the
                    ' frequency digits, with spaces sent as 0xFF.
                    txt = Mid(line, 15, 6) 'TYPE
                    For f = 1 To 6
                        If Mid(txt, f, 1) = " " Then
                            buffer1.Add(255)
                        Else
                            buffer1.Add(Mid(txt, f, 1))
                        End If
                    Next
                    For f = 1 To 2 'add 2 spare bytes
                        'spare
                        buffer1.Add(&HFF)
                    Next
                ' Blocks 200 and 201 carry fVXDatFiles entries 1008 and 1017 as 32 character codes
                ' padded with spaces, or as 32 bytes of 0xFF when the entry is blank.
                Case 200
                    buffer1.Clear()
                    ' Mid from position 1 for the full length copies the whole entry. Short
                    ' entries are padded to 32, and only the first 32 characters are sent.
                    line = Mid(fVXDatFiles(1008), 1, fVXDatFiles(1008).Length)
                    If line.Length < 32 Then
                        line &= Space(32 - line.Length)
                    End If
                    buffer1.Clear()
                    If Trim(line) = "" Then
                        For f = 1 To 32
                            buffer1.Add(&HFF)
                        Next
                    Else
                        For f = 1 To 32
                            buffer1.Add(AscW(Mid(line, f, 1)))
                        Next
                    End If
                Case 201
                    buffer1.Clear()
                    line = Mid(fVXDatFiles(1017), 1, fVXDatFiles(1017).Length)
                    If line.Length < 32 Then
                        line &= Space(32 - line.Length)
                    End If
                    buffer1.Clear()
                    If Trim(line) = "" Then
                        For f = 1 To 32
                            buffer1.Add(&HFF)
                        Next
                    Else
                        For f = 1 To 32
                            buffer1.Add(AscW(Mid(line, f, 1)))
                        Next
                    End If
                Case 202 To 206
                    buffer1.Clear()
                    ' Blocks 202 to 206 map to entries 1021 to 1025, so block 204 reads entry
                    ' 1023.
                    line = Mid(fVXDatFiles(1021 + (block - 202)), 1, fVXDatFiles(1021 + (block - 202)).Length)
                    If line.Length < 32 Then
                        line &= Space(32 - line.Length)
                    End If
                    buffer1.Clear()
                    If Trim(line) = "" Then
                        For f = 1 To 32
                            buffer1.Add(&HFF)
                        Next
                    Else
                        For f = 1 To 32
                            buffer1.Add(AscW(Mid(line, f, 1)))
                        Next
                    End If
                ' Block 207 packs seven single-byte settings from entries 1026-1032, then a mode
                ' byte from entry 1013 and 24 spare bytes, 32 in all. Each setting that is not a
                ' valid byte falls back to 255.
                Case 207
                    buffer1.Clear()
                    line = Trim(fVXDatFiles(1026))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    line = Trim(fVXDatFiles(1027))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    line = Trim(fVXDatFiles(1028))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    line = Trim(fVXDatFiles(1029))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    line = Trim(fVXDatFiles(1030))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    line = Trim(fVXDatFiles(1031))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        buffer1.Add(255)
                    End Try
                    line = Trim(fVXDatFiles(1032))
                    Try
                        buffer1.Add(CByte(line))
                    Catch ex As Exception
                        ' Entry 1032 falls back to 5 rather than 255 when it is not a valid byte.
                        buffer1.Add(5)
                    End Try

                    line = Trim(fVXDatFiles(1013))
                    ' Maps the text to 0, 1 or 2. Any other text, including blank, is sent as 2,
                    ' the same as "Combined".
                    Select Case line
                        Case "None"
                            temp = 0
                        Case "Individual"
                            temp = 1
                        Case "Combined"
                            temp = 2
                        Case Else
                            temp = 2
                    End Select
                    buffer1.Add(temp)

                    'spare
                    For f = 1 To 24
                        buffer1.Add(255)
                    Next
                ' Blocks 180-199 and 208-255 are sent as 32 bytes of 0xFF.
                Case Else
                    buffer1.Clear()
                    For f = 0 To 31
                        buffer1.Add(255)
                    Next
            End Select
            'CONFIRM IF BLOCK IS CORRECTLY DOWNLOADED
            For HalfOffset = 0 To 31 Step 16
                'Try to upload data 3 time before reporting an error
                For counter = 1 To 3
                    chksum = 0

                    For f = 0 To 15
                        ' HalfOffset is 0 or 16 and selects which half of the 32-byte block goes into
                        ' this packet.
                        buffer2(f) = buffer1.Item(f + HalfOffset)
                        chksum = chksum + buffer1.Item(f + HalfOffset)
                    Next
                    ' Only the low byte of the running sum is sent, which is the sum modulo 256.
                    ' For example, sixteen 0xFF bytes sum to 4080 (0x0FF0), giving 0xF0.
                    ChecksumBytes = BitConverter.GetBytes(chksum)
                    buffer2(16) = ChecksumBytes(0)
                    buffer2(17) = 13

                    ' Stale bytes from earlier traffic are dropped so that the first byte read
                    ' afterwards is the reply to this packet.
                    VXSerialPort.DiscardInBuffer()

                    'DOWNLOAD BLOCK
                    For I As Integer = 0 To 17
                        ' Bytes are written one at a time with a busy wait after each. DoEvents
                        ' keeps the form responsive during the wait.
                        VXSerialPort.Write(buffer2, I, 1)
                        If Debug_EN Then TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " >>> " & buffer2(I).ToString & vbCrLf
                        UploadSpeed.Text = UploadSpeed.Text
                        Dim TimeToWait As Integer
                        ' Speed indexes 0-9 give 1-10 units of 2 ms, so index 4 waits 10 ms per
                        ' byte. No selection, or any other index, uses 2 ms.
                        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
                            TimeToWait = UploadSpeed.SelectedIndex + 1
                        Else
                            TimeToWait = 1
                        End If
                        Dim DelayEnd As Double = Stopwatch.Frequency * 0.002 * TimeToWait
                        Dim timer As New Stopwatch
                        timer.Restart()
                        Do Until timer.ElapsedTicks >= DelayEnd
                            My.Application.DoEvents()
                        Loop
                        timer.Stop()
                    Next

                    'WAIT UNTIL RESPONSE FROM RADIO.
                    fVXSerial.SerialTimeout = 20 ' initiate delay
                    ' The wait loop ends when a byte arrives or SerialTimeout reaches zero.
                    ' serialTimer is enabled only for this wait.
                    serialTimer.Enabled = True  ' enable timer
                    Do While (fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0)
                        My.Application.DoEvents()
                    Loop
                    'End of operation completed
                    serialTimer.Enabled = False

                    'If response was detected then read it
                    If Not fVXSerial.SerialTimeout = 0 Then
                        ' Reply 'P' accepts this half. 'F' waits a second and resends the same
                        ' packet. Any other byte ends the retries at once as a failure.
                        ReplyByte = VXSerialPort.ReadByte
                        If Debug_EN Then TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " <<< " & ReplyByte.ToString & vbCrLf
                        If ReplyByte = &H50 Then 'expected respond  = P
                            PanelReady = True
                            Exit For
                        ElseIf ReplyByte = &H46 Then 'respond was F that means that there was a communication error
                            PanelReady = False
                            System.Threading.Thread.Sleep(1000)
                        Else
                            PanelReady = False
                            Exit For
                        End If
                    Else
                        ' No reply counts as a failed try: wait a second and resend. After three
                        ' failed tries PanelReady is left False.
                        PanelReady = False
                        System.Threading.Thread.Sleep(1000)
                    End If
                Next
                ' Short pause before the next half or the next block.
                System.Threading.Thread.Sleep(20)
                'Terminate operation is transfer was not successful
                If PanelReady = False Then Exit For
            Next

            ' The error names the failing block number. All earlier blocks were already
            ' acknowledged by the radio.
            If PanelReady = False Then
                MsgBox(RM.GetString("UploadError", culture) & "(" & block.ToString & ")")
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            Else
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
            End If
        Next
        ' Reached only after all 256 blocks succeed; progress and status are cleared.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub

End Class
