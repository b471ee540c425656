' Sends stored configuration to a connected device over the serial port. UploadCST2210 sends a
' settings record and then one record per stored entry, each a 32-byte record split into two
' checksummed frames, and waits for a one-byte reply after each frame. Bu2210DateTime_Click sends
' a header byte and the current date and time digit by digit, expecting each byte echoed back.
' Upload4212 runs four stage uploads in a fixed order that share a code list and count, stopping
' at the first failure. Both upload routines first select "LocalReceive" on fVXSerial and pass a
' master code to CheckMasterCode, sending nothing when that check fails.
Imports System.Resources

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Global Variables"


#End Region

#Region "Upload"

    'Most Recent
    Private Sub UploadCST2210(ByVal UploadType As String)
        Dim UploadMDelay As Integer
        Dim response As Byte
        Dim success As Boolean = False
        Dim userword(31) As Byte
        Dim userbuffer As New List(Of Byte)
        Dim eSound As Boolean = False
        Dim uploadbuffer(17) As Byte 'array to upload 18 byte at a time
        Dim myStopwatch As Stopwatch = New Stopwatch()
        Dim NReadBytes As Integer 'Number of words to upload.
        Dim tempvalue As Integer 'temporary value, also the byte sum for the check sum
        Dim conveter() As Byte 'temporary variable to get check sum value
        Dim MasterCode As String = ""
        Dim ProgressStep As Double 'increment value granularity for progress bar
        Dim tempstringnew As String
        Dim MasterCodeFailed As Boolean
        Dim tempstring As String = ""
        Dim tempstring1 As String = ""
        Dim MasterCodeString As String = ""

        If Debug_EN Then
            TBDebug.Text = TBDebug.Text & "HEADER BYTE & MASTER CODE" & vbCrLf
        End If

        MasterCode = "T"

        fVXSerial.SetSerialPort("LocalReceive")
        ' CheckMasterCode returns True on failure, so the upload ends here before any record is
        ' sent.
        MasterCodeFailed = CheckMasterCode(MasterCode)
        'if master code exit
        If MasterCodeFailed Then
            Exit Sub
        End If

        ' The serial timer is turned off because this routine times all of its waits itself with
        ' Stopwatch busy loops.
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0


        Dim UploadTextArrayCount As Integer
        Dim ii As Integer
        Dim ho As Integer


        ' The loop runs from 0 to NReadBytes, which is NReadBytes+1 records: the settings record
        ' plus one per entry, matching the progress maximum. ProgressStep is NReadBytes/100, so
        ' ii/ProgressStep is a percentage; with 998 entries, ii=499 shows 50%.
        If CST2210_998 Then
            NReadBytes = 998
            ToolStripProgressBar1.Maximum = NReadBytes + 1
            ProgressStep = 9.98
        Else
            NReadBytes = 500
            ToolStripProgressBar1.Maximum = NReadBytes + 1
            ProgressStep = 5
        End If

        If UploadType = "BLOCK" Then
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")" 'update serial connection text
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If

        UpdateView()

        For ii = 0 To NReadBytes

            ToolStripStatusLabel1.Text = " " & (ii / ProgressStep).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) & "%"

            ' The loop blocks the UI thread, so the form is repainted every fifth record to keep
            ' the percentage visible.
            If ii Mod 5 = 0 Then
                Me.Refresh()
            End If

            Select Case ii
                Case 0 'settings word (only do once at the beginning)

                    If Debug_EN Then
                        TBDebug.Text = TBDebug.Text & "SETTINGS WORD" & vbCrLf
                    End If

                    'assembles settings word
                    userbuffer.Clear()
                    ' The settings record is 16 bytes of 255, eight single-byte flags and values,
                    ' six NULEC bytes and two key times, which is 32 bytes in all. Only the first
                    ' 32 are framed and sent, so a NULEC value longer than six characters would
                    ' push the key times past that limit.
                    For UploadTextArrayCount = 0 To 15
                        userbuffer.Add(255) 'serial data
                    Next

                    tempstring = Trim(fVXDatFiles(1010)) 'RS-485
                    Select Case tempstring
                        Case "Slave"
                            userbuffer.Add(2)
                        Case "Master"
                            userbuffer.Add(1)
                        Case Else
                            userbuffer.Add(0)
                    End Select


                    ' CInt throws on non-numeric text, and adding to a List(Of Byte) needs the
                    ' value to be within 0 to 255.
                    tempvalue = CInt(Trim(fVXDatFiles(1067)))
                    userbuffer.Add(tempvalue) 'swinger
                    tempvalue = CInt(Trim(fVXDatFiles(1068)))
                    userbuffer.Add(tempvalue) 'speaker verification
                    tempstring = Mid(fVXDatFiles(1045), 1, 1) 'call back - class (intercom tab B2 - German only so far)
                    If tempstring = "1" Then
                        userbuffer.Add(1)
                    Else
                        userbuffer.Add(0)
                    End If
                    tempstring = Trim(fVXDatFiles(1047)) 'test button
                    If tempstring = "1" Then
                        userbuffer.Add(1)
                    Else
                        userbuffer.Add(0)
                    End If
                    tempstring = Trim(fVXDatFiles(1048)) 'test button
                    If tempstring = "1" Then
                        userbuffer.Add(1)
                    Else
                        userbuffer.Add(0)
                    End If
                    If Trim(fVXDatFiles(1020)) = "Main" Then 'RS
                        userbuffer.Add(1)
                    Else
                        userbuffer.Add(0)
                    End If
                    If Trim(fVXDatFiles(1012)) = "Spanish" Then 'language
                        userbuffer.Add(1)
                    Else
                        userbuffer.Add(0)
                    End If

                    tempstring = Trim(fVXDatFiles(1014)) 'NULEC
                    ' Each digit is sent as its numeric value 0-9 rather than its character code,
                    ' and any other character becomes 255; "12A" gives 1, 2 and 255, then three
                    ' 255 pad bytes from the next block.
                    For ho = 1 To tempstring.Length
                        If Not (Mid(tempstring, ho, 1) Like "[0-9]") Then
                            userbuffer.Add(255)
                        Else
                            userbuffer.Add(CInt(Mid(tempstring, ho, 1)))
                        End If
                    Next

                    If tempstring.Length < 6 Then
                        For ho = 1 To 6 - tempstring.Length
                            userbuffer.Add(255)
                        Next
                    End If

                    tempvalue = CInt(Trim(fVXDatFiles(1069)))
                    userbuffer.Add(tempvalue) 'key time 1
                    tempvalue = CInt(Trim(fVXDatFiles(1070)))
                    userbuffer.Add(tempvalue) 'key time 2

                Case 1 To NReadBytes 'user word

                    If Debug_EN Then
                        TBDebug.Text = TBDebug.Text & "USER WORD " & ii.ToString & vbCrLf
                    End If

                    userbuffer.Clear()
                    ' Record ii takes entry ii-1 as a fixed-column text line: columns 4-9 hold the
                    ' apartment, 10-12 the speed dial, 13-14 the block and 21-36 the name.
                    tempstring1 = fVXDatFiles(ii - 1)


                    ' In BLOCK mode, an entry whose block column is blank, not numeric or not
                    ' equal to the selected block (SelectedIndex+1) has its name and apartment
                    ' blanked, so it uploads as an empty slot. Mid assignment only changes the
                    ' local string, not the stored entry.
                    If UploadType = "BLOCK" Then
                        If ToolStripBlockNumber.SelectedIndex <> -1 Then
                            Try
                                If Trim(Mid(tempstring1, 13, 2)) = "" Then
                                    Mid(tempstring1, 21, 16) = Space(16)
                                    Mid(tempstring1, 4, 6) = Space(6)
                                ElseIf CInt(Trim(Mid(tempstring1, 13, 2))) <> ToolStripBlockNumber.SelectedIndex + 1 Then
                                    Mid(tempstring1, 21, 16) = Space(16)
                                    Mid(tempstring1, 4, 6) = Space(6)
                                End If
                            Catch ex As Exception
                                Mid(tempstring1, 21, 16) = Space(16)
                                Mid(tempstring1, 4, 6) = Space(6)
                            End Try
                        End If
                    End If

                    ' A fully blank name marks its first byte as 255. Otherwise the 16 name bytes
                    ' are character codes, so trailing spaces go out as 32, and CByte throws on
                    ' any character above 255.
                    tempstring = Mid(tempstring1, 21, 16)
                    If Trim(tempstring) = "" Then
                        userbuffer.Add(255) 'for name position 0
                    Else
                        userbuffer.Add(CByte(AscW(Mid(tempstring, 1, 1))))
                    End If
                    For UploadTextArrayCount = 2 To 16
                        userbuffer.Add(CByte(AscW(Mid(tempstring, UploadTextArrayCount, 1))))
                    Next

                    'apartment
                    tempstring = Mid(tempstring1, 4, 6)

                    ' Remove-letters mode turns any character above '9' (code 57) into a space,
                    ' then trims and right-pads to six; "12A 3 " becomes "12  3 ".
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked = True Then
                        For UploadTextArrayCount = 1 To 6
                            If Asc(Mid(tempstring, UploadTextArrayCount, 1)) > 57 Then
                                Mid(tempstring, UploadTextArrayCount, 1) = " "
                            End If
                        Next
                        tempstring = Trim(tempstring)
                        If tempstring.Length <> 6 Then
                            tempstring = tempstring & Space(6 - tempstring.Length)
                        End If
                    End If

                    ' Each of the six apartment bytes is 255 for a space. A letter is upper-cased
                    ' and sent as its code minus 48, so 'A' (65) becomes 17, and a digit is
                    ' converted from its text, so "5" becomes 5.
                    For UploadTextArrayCount = 1 To 6 'test scan this
                        If Mid(tempstring, UploadTextArrayCount, 1) = Chr(32) Then
                            userbuffer.Add(255) 'for apartment number
                        ElseIf Asc(Mid(tempstring, UploadTextArrayCount, 1)) > 57 Then
                            Try
                                tempstringnew = Mid(tempstring, UploadTextArrayCount, 1).ToUpper
                            Catch ex As Exception
                                tempstringnew = Mid(tempstring, UploadTextArrayCount, 1)
                            End Try
                            userbuffer.Add(CByte(Asc(tempstringnew) - 48))
                        Else
                            userbuffer.Add(Mid(tempstring, UploadTextArrayCount, 1))
                        End If
                    Next

                    'speed dial
                    tempstring = Trim(Mid(tempstring1, 10, 3))
                    ' A blank speed dial is sent as 255; otherwise the value is sent as a number,
                    ' which must fit in a byte.
                    If tempstring = "" Then
                        userbuffer.Add(255) 'for speed dial number
                    Else
                        userbuffer.Add(CInt(tempstring))
                    End If

                    'block number
                    tempstring = Trim(Mid(tempstring1, 13, 2))
                    ' A blank block column defaults to block 1.
                    If tempstring = "" Then
                        userbuffer.Add(1)
                    Else
                        userbuffer.Add(CInt(tempstring))
                    End If
                    ' Bytes 24 to 31 are padding, completing 16 name + 6 apartment + speed dial +
                    ' block + 8 = 32 bytes.
                    For UploadTextArrayCount = 24 To 31
                        userbuffer.Add(255)
                    Next

                ' Fills the whole record with 255 so the framing below still finds 32 bytes.
                Case Else

                    userbuffer.Clear()
                    For UploadTextArrayCount = 0 To 31
                        userbuffer.Add(255)
                    Next


            End Select

            ' Each record goes out as two 18-byte frames, at offsets 0 and 16. Each frame is 16
            ' data bytes, then the low byte of their sum, then a carriage return (13). For 16
            ' bytes of 255 the sum is 4080 (0x0FF0), giving 0xF0 = 240 as the checksum.
            For ho = 0 To 31 Step 16


                tempvalue = 0
                For UploadTextArrayCount = 0 To 15
                    uploadbuffer(UploadTextArrayCount) = userbuffer(UploadTextArrayCount + ho)
                    tempvalue = tempvalue + userbuffer(UploadTextArrayCount + ho)
                Next

                ' On little-endian platforms element 0 of GetBytes is the least significant byte,
                ' which is the sum modulo 256.
                conveter = BitConverter.GetBytes(tempvalue)
                uploadbuffer(16) = conveter(0)
                uploadbuffer(17) = 13 'enter key

                Dim tempstop As Double

                Try
                    ' Stale input is discarded so that the byte read below can only be a reply to
                    ' this frame.
                    If VXSerialPort.BytesToRead > 0 Then VXSerialPort.DiscardInBuffer()
                    For UploadTextArrayCount = 0 To 17 'bytes to be written
                        ' Bytes are written one at a time, and each is followed by a busy wait of
                        ' Frequency*0.003*UploadMDelay ticks, that is 3 ms per unit of
                        ' UploadMDelay.
                        VXSerialPort.Write(uploadbuffer, UploadTextArrayCount, 1)
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & uploadbuffer(UploadTextArrayCount).ToString & vbCrLf
                        End If
                        'small wait time between bytes
                        tempstop = System.Diagnostics.Stopwatch.Frequency * 0.000001 * (3000) * (UploadMDelay)
                        myStopwatch.Restart()
                        Do Until myStopwatch.ElapsedTicks >= tempstop
                        Loop
                        myStopwatch.Stop()
                    Next

                    'checks for response from serial port (allow 1000ms)

                    tempstop = System.Diagnostics.Stopwatch.Frequency * 0.001 * (1 * 1000)
                    ' The routine waits up to one second (Frequency ticks) for the first reply
                    ' byte, leaving the loop as soon as one arrives.
                    myStopwatch.Restart()
                    Do Until myStopwatch.ElapsedTicks >= tempstop Or VXSerialPort.BytesToRead > 0
                        'wait
                    Loop
                    myStopwatch.Stop()
                    ' Only the first reply byte is read. 80 accepts the frame; any other byte, or
                    ' no reply within the wait, counts as failure.
                    If VXSerialPort.BytesToRead <> 0 Then
                        response = CByte(VXSerialPort.ReadByte) 'response from device
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & response.ToString & vbCrLf
                        End If
                        If response = 80 Then 'P
                            success = True
                        ElseIf response = 70 Then 'F
                            success = False
                        Else
                            success = False 'failed
                        End If
                    Else
                        success = False 'failed
                    End If

                Catch ex As Exception
                    ' Any exception while writing or reading is treated as a lost connection: the
                    ' port is marked offline and the routine returns without clearing the progress
                    ' display.
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    Exit Sub
                End Try

                ' The 5*UploadWordDelay ms pause runs after every frame, even a failed one, before
                ' the result is acted on.
                tempstop = System.Diagnostics.Stopwatch.Frequency * 0.001 * (5 * UploadWordDelay)
                myStopwatch.Restart()
                Do Until myStopwatch.ElapsedTicks >= tempstop
                    'wait for 5*UploadWordDelay milliseconds before uploading next word
                Loop
                myStopwatch.Stop()

                ' A failure in either frame aborts the whole upload, and the message shows ii, the
                ' index of the failed record.
                If success = False Then
                    MsgBox(RM.GetString("UploadError", culture) & "(" & (ii).ToString & ")")
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If

            Next

            ' Progress advances once per record, only after both frames have been accepted.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub


#End Region

    Private Sub Bu2210DateTime_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bu2210DateTime.Click
        Dim response As Byte
        Dim success As Boolean
        ' The format gives twelve digits: seconds, minutes, hours, day, month and year, two each.
        ' Characters 7-12 are the date and 3-6 the time, and the seconds are not sent. At 14:05:09
        ' the text begins "090514", so the hour bytes are 1 and 4.
        Dim formatstringdate As String = "ssmmHHddMMyy"
        Dim converted(10) As Byte

        Cursor = Cursors.WaitCursor

        fVXSerial.SetSerialPort("LocalReceive")

        ' The header byte is sent first, followed by ten digit values (0-9, not character codes)
        ' in the order day, month, year, hour, minute.
        converted(0) = CByte(Asc("H"))
        Dim S As String = Date.Now.ToString(formatstringdate)
        converted(1) = CByte(Mid(S, 7, 1)) 'day
        converted(2) = CByte(Mid(S, 8, 1))
        converted(3) = CByte(Mid(S, 9, 1)) 'month
        converted(4) = CByte(Mid(S, 10, 1))
        converted(5) = CByte(Mid(S, 11, 1)) 'year
        converted(6) = CByte(Mid(S, 12, 1))
        converted(7) = CByte(Mid(S, 5, 1)) 'hour
        converted(8) = CByte(Mid(S, 6, 1))
        converted(9) = CByte(Mid(S, 3, 1)) 'minute
        converted(10) = CByte(Mid(S, 4, 1))


        ' Each byte is sent alone, and the device must echo the same byte before the next one is
        ' sent; any mismatch or timeout stops the sequence.
        For ho As Integer = 0 To 10 'checks for response from serial port
            VXSerialPort.DiscardInBuffer()
            VXSerialPort.Write(converted, ho, 1) 'bytes to be written

            If Debug_EN Then
                TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & converted(ho).ToString & vbCrLf
            End If

            ' Unlike the record upload, this wait uses the serial timer and SerialTimeout, with
            ' DoEvents keeping messages such as timer ticks flowing while the loop waits.
            fVXSerial.SerialTimeout = 20 'allow 20 timer events before timing out
            serialTimer.Enabled = True
            Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0
                My.Application.DoEvents()
            Loop

            serialTimer.Enabled = False

            ' A nonzero SerialTimeout here means the loop ended because a byte arrived, not
            ' because the count ran out.
            If fVXSerial.SerialTimeout <> 0 Then

                response = CByte(VXSerialPort.ReadByte) 'response from device
                If Debug_EN Then
                    TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & response.ToString & vbCrLf
                End If
                If response = converted(ho) Then
                    success = True
                Else
                    success = False
                End If
            Else
                success = False 'failed
            End If
            If Not success Then
                MsgBox(RM.GetString("UploadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                ' Both the failure path and the success path restore "ResetReceive" and the
                ' default cursor before returning.
                fVXSerial.SetSerialPort("ResetReceive")
                Cursor = Cursors.Default
                Exit Sub
            End If
        Next
        fVXSerial.SetSerialPort("ResetReceive")
        Cursor = Cursors.Default
        MessageBox.Show(RM.GetString("DeviceSetTimeDate", culture))
    End Sub

    Private Sub Upload4212(ByVal UploadType As String)
        Dim MasterCode As String = ""
        Dim UploadSuccess As Boolean = False
        Dim code As New List(Of Byte) 'stores code
        Dim codeCount As Integer 'number of codes allowed 
        Dim MasterCodeFailed As Boolean
        Dim BlockName As String
        ' The current data file name is kept so that a block upload can reload it afterwards.
        BlockName = fVXDatFiles.DataFileName

        ' A block upload needs a saved file. It saves the current data and then builds a temporary
        ' data set for the selected block, so every exit path in BLOCK mode afterwards calls
        ' OpenRecent(BlockName) and UpdateView.
        If UploadType = "BLOCK" Then
            If Trim(BlockName) = "" Then
                MessageBox.Show(RM.GetString("PleaseSave", culture))
                Exit Sub
            End If
            updatedatList()
            UpdateView()
            SaveProcess()
            ToolStripBlockNumber.Text = ToolStripBlockNumber.Text
            CreateTempdatFile(ToolStripBlockNumber.Text)
        End If

        MasterCode = "g"

        fVXSerial.SetSerialPort("LocalReceive")
        ' On a failed master code, the buttons are re-enabled and, for a block upload, the saved
        ' file is reopened before returning.
        MasterCodeFailed = CheckMasterCode(MasterCode)
        'if master code exit
        If MasterCodeFailed Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(BlockName)
                UpdateView()
            End If
            Exit Sub
        End If


        serialTimer.Enabled = False
        ' Short 2 ms pauses separate the master code check and each stage upload.
        System.Threading.Thread.Sleep(2)
        ToolStripProgressBar1.Value = 0

        ToolStripProgressBar1.Maximum = 100

        If UploadType = "BLOCK" Then

            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")" 'update serial connection text
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If

        'Apartments
        fVXSerial.InfoStatus = RM.GetString("UploadingApt", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        ' The stages run in the order apartments, codes, proximity, graphic. The same code list
        ' and codeCount are handed from the apartment stage to every later stage, and each stage
        ' reports through UploadSuccess. The first failure re-enables the buttons, reopens a
        ' block's file and stops.
        Upload4212Apartments(UploadSuccess, code, codeCount, UploadType)
        If Not UploadSuccess Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(BlockName)
                UpdateView()
            End If
            Exit Sub
        Else
            System.Threading.Thread.Sleep(2)
        End If

        'codes
        fVXSerial.InfoStatus = RM.GetString("UploadingCodes", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        Upload4212Code(UploadSuccess, code, codeCount)
        If Not UploadSuccess Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(BlockName)
                UpdateView()
            End If
            Exit Sub
        Else
            System.Threading.Thread.Sleep(2)
        End If

        'proximity *********
        fVXSerial.InfoStatus = RM.GetString("UploadingProx", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        Upload4212Prox(UploadSuccess, code, codeCount)
        If Not UploadSuccess Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(BlockName)
                UpdateView()
            End If
            Exit Sub
        Else
            System.Threading.Thread.Sleep(2)
        End If

        'graphic *********
        fVXSerial.InfoStatus = RM.GetString("UploadingLogo", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        UploadGraphic(UploadSuccess, code, codeCount)
        If Not UploadSuccess Then
            EnableButtons()

            If UploadType = "BLOCK" Then
                OpenRecent(BlockName)
                UpdateView()
            End If
            Exit Sub
        End If


        ' On full success the progress and status are cleared, and a block upload reopens the
        ' saved file before the view is refreshed.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        If UploadType = "BLOCK" Then
            OpenRecent(BlockName)
        End If
        UpdateView()
    End Sub
End Class
