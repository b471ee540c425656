' Uploads a block's data to the panel over the serial port in four stages that Upload4312 runs in
' a fixed order: apartments, codes, proximity records, then the logo graphic. The two stages
' defined here build small fixed-size packets, each ending in a one-byte additive checksum and
' 0x0D. They write each packet a byte at a time, with busy-wait pacing set by the UploadSpeed
' selection, then wait for a one-byte reply. Every stage reports back through the shared ByRef
' arguments ReceivedAck, tempBytes and the speed value. A False ReceivedAck stops the sequence,
' and for a BLOCK upload the saved file is reopened on every exit after the master code check.
Imports System.IO.Ports
Imports System.Text
Imports System.Threading
Imports System.Globalization
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "upload 4212"
    ''' <summary>
    ''' Runs the whole upload. For "BLOCK" it first saves the current data and writes a temp data
    ''' file for the selected block number, then checks the master code "g" on the port before
    ''' disabling serialTimer and running the stages. Any other UploadType skips both the save and
    ''' the later file reopen.
    ''' </summary>
    Private Sub Upload4312(ByVal UploadType As String)
        Dim response As String = ""
        Dim ReceivedAck As Boolean
        Dim MasterCodeFailed As Boolean
        Dim tempBytes As New List(Of Byte)

        ReceivedAck = False
        Dim filename As String = fVXDatFiles.DataFileName
        Dim Checksum As Integer
        'uploading block only
        'VXboard and apartment comes through box
        If UploadType = "BLOCK" Then

            ' A block upload needs a saved file name, because every later exit reopens it through
            ' OpenRecent.
            If Trim(filename) = "" Then
                MessageBox.Show(RM.GetString("PleaseSave", culture))
                Exit Sub
            End If
            updatedatList()
            UpdateView()
            SaveProcess()
            ToolStripBlockNumber.Text = ToolStripBlockNumber.Text

            CreateTempdatFile(ToolStripBlockNumber.Text)
        End If

        'check master mode
        'master code of VX-303AK is "g" unchangeable
        response = "g"
        fVXSerial.SetSerialPort("LocalReceive")
        ' If the master code check fails, nothing has been sent yet; the block file is reopened
        ' and the method returns.
        MasterCodeFailed = CheckMasterCode(response)
        If MasterCodeFailed = True Then
            If UploadType = "BLOCK" Then OpenRecent(filename)
            Exit Sub
        End If

        'disable timer
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(2)

        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 100

        If UploadType = "BLOCK" Then
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")"
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If
        ' Whatever status text was set just above is replaced here by the apartment stage text
        ' before it is shown.
        fVXSerial.InfoStatus = RM.GetString("UploadingApt", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus

        ' Checksum is passed as each stage's third argument. UploadGraphic and Upload4212Prox
        ' store the upload speed (1 to 10) in that parameter, so after those stages it holds the
        ' speed rather than a checksum.
        Upload4312Apartments(ReceivedAck, tempBytes, Checksum, UploadType)
        ' Each stage leaves ReceivedAck False on failure, and the same cleanup follows every
        ' stage: buttons re-enabled, block file reopened and view refreshed.
        If ReceivedAck = False Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(filename)
                UpdateView()
            End If
            Exit Sub
        End If

        System.Threading.Thread.Sleep(2)
        fVXSerial.InfoStatus = RM.GetString("UploadingCodes", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        Upload4212Code(ReceivedAck, tempBytes, Checksum)
        If ReceivedAck = False Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(filename)
                UpdateView()
            End If
            Exit Sub
        End If

        System.Threading.Thread.Sleep(2)
        fVXSerial.InfoStatus = RM.GetString("UploadingProx", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        Upload4212Prox(ReceivedAck, tempBytes, Checksum)
        If ReceivedAck = False Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(filename)
                UpdateView()
            End If
            Exit Sub
        End If

        System.Threading.Thread.Sleep(2)
        fVXSerial.InfoStatus = RM.GetString("UploadingLogo", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        UploadGraphic(ReceivedAck, tempBytes, Checksum)
        If ReceivedAck = False Then
            EnableButtons()
            If UploadType = "BLOCK" Then
                OpenRecent(filename)
                UpdateView()
            End If
            Exit Sub
        End If
        ' All four stages succeeded: clear progress and status, reopen the block file and refresh.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        If UploadType = "BLOCK" Then
            OpenRecent(filename)
        End If
        UpdateView()


    End Sub
    ''' <summary>
    ''' Sends the 8192-pixel logo from Logo1Pixels as 64 packets. Each packet holds 16 data bytes, a
    ''' checksum byte and 0x0D, 18 bytes in all.
    ''' </summary>
    Private Sub UploadGraphic(ByRef ReceivedAck As Boolean, ByRef tempBytes As List(Of Byte), ByRef TempSpeed As Integer)
        Dim tempSend(17) As Byte
        Dim TempbyteArray() As Byte
        Dim response As String
        Dim ResendCounter As Integer
        Dim checkSumbytes As New List(Of Byte)
        Dim tempByte As Byte
        Dim countms As Double
        Dim sw As New System.Diagnostics.Stopwatch()
        Dim temps As Integer
        Dim i As Integer
        ' Reordered copy of Logo1Pixels, laid out in the byte-packing order used below.
        Dim Logo1Pixel(1024 * 8 - 1) As Boolean

        i = 0
        response = "0"
        checkSumbytes.Clear()

        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 100


        UploadSpeed.Text = UploadSpeed.Text
        'logo1 column1

        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
            ' UploadSpeed index 0–9 maps to 1–10; any other index, including -1 when nothing is
            ' selected, gives 1. TempSpeed scales the per-byte delay.
            TempSpeed = CInt(UploadSpeed.SelectedIndex + 1)
        Else
            TempSpeed = 1
        End If


        'collect graphic data from screen.
        For ii = 1 To 8
            ' Each outer pass handles one 1024-pixel chunk (i = 0, 128, ..., 896, so 8*i is the
            ' chunk start). The eight inner loops treat the chunk as 8 rows of 128 and interleave
            ' them, sending row k, column m to 8*m + (7 - k) within the chunk. For example, source
            ' 0 goes to 7, source 128 to 6 and source 1 to 15.
            For jj = 0 To 127
                Logo1Pixel(((i + (jj + 1)) * 8) - 1) = Logo1Pixels((8 * i) + jj) 'THIS WAY ALLOWS US ARRAY 1023*8 EASY SCAN
            Next
            For jj = 128 To 255
                Logo1Pixel(((i + (jj - 127)) * 8) - 2) = Logo1Pixels((8 * i) + jj)
            Next
            For jj = 256 To 383
                Logo1Pixel(((i + (jj - 255)) * 8) - 3) = Logo1Pixels((8 * i) + jj)
            Next
            For jj = 384 To 511
                Logo1Pixel(((i + (jj - 383)) * 8) - 4) = Logo1Pixels((8 * i) + jj)
            Next
            For jj = 512 To 639
                Logo1Pixel(((i + (jj - 511)) * 8) - 5) = Logo1Pixels((8 * i) + jj)
            Next
            For jj = 640 To 767
                Logo1Pixel(((i + (jj - 639)) * 8) - 6) = Logo1Pixels((8 * i) + jj)
            Next
            For jj = 768 To 895
                Logo1Pixel(((i + (jj - 767)) * 8) - 7) = Logo1Pixels((8 * i) + jj)
            Next
            For jj = 896 To 1023
                Logo1Pixel(((i + (jj - 895)) * 8) - 8) = Logo1Pixels((8 * i) + jj)
            Next
            i = i + 128
        Next

        ' transfer screen graphic to tx graphic format

        For cntr = 0 To 63


            tempBytes.Clear()
            For jj = 0 To 15
                temps = 0
                For ii = 0 To 7 'horizontal line.
                    ' Pixel ii of each group of eight sets bit 0x80 >> ii, so the first position
                    ' in the group is the high bit. With the reordering above, row 7 of a column
                    ' lands in the high bit and row 0 in the low bit; positions 0 and 7 set give
                    ' 0x81.
                    If Logo1Pixel((cntr * 128) + (jj * 8) + ii) = True Then
                        Select Case ii
                            Case 0
                                temps = temps + &H80S
                            Case 1
                                temps = temps + &H40S
                            Case 2
                                temps = temps + &H20S
                            Case 3
                                temps = temps + &H10S
                            Case 4
                                temps = temps + &H8S
                            Case 5
                                temps = temps + &H4S
                            Case 6
                                temps = temps + &H2S
                            Case 7
                                temps = temps + &H1S
                        End Select

                    End If
                Next
                tempBytes.Add(CByte(temps)) 'collect a character data
                checkSumbytes.Add(CByte(temps))
            Next

            ' The checksum is the low byte of the sum of the 16 data bytes; for example, 0x81 +
            ' 0x7F = 0x100 gives 0x00. BitConverter puts the low byte first on little-endian
            ' platforms.
            temps = 0
            For ii = 0 To 15
                tempSend(ii) = tempBytes(ii)
                temps = temps + CInt(tempBytes(ii))
            Next
            TempbyteArray = BitConverter.GetBytes(temps)

            tempSend(16) = TempbyteArray(0)
            ' 0x0D ends every packet.
            tempSend(17) = &HD

            ' Up to three tries per packet. Only an 'F' (0x46) reply triggers a resend. A 'P', any
            ' other byte, or no reply within 500 ms all count as accepted, so a packet fails only
            ' after three 'F' replies in a row.
            For ResendCounter = 1 To 3
                Try
                    ' Stale bytes are dropped so that the reply read below belongs to this packet.
                    If VXSerialPort.BytesToRead > 0 Then
                        VXSerialPort.DiscardInBuffer()
                    End If
                    'transmit word
                    For cc As Integer = 0 To 17
                        VXSerialPort.Write(tempSend, cc, 1)
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & tempSend(cc).ToString & vbCrLf
                        End If
                        ' Frequency is ticks per second, so Frequency * 0.000001 is ticks per
                        ' microsecond, giving a busy-wait of 100 µs times TempSpeed after each
                        ' byte. For example, speed 5 gives 500 µs per byte, about 9 ms for an
                        ' 18-byte packet.
                        countms = System.Diagnostics.Stopwatch.Frequency * 0.000001 * 100 * TempSpeed
                        sw.Restart()
                        Do While sw.ElapsedTicks < countms
                        Loop
                        sw.Stop()
                    Next

                    'count max 500 msec. wait for response
                    countms = System.Diagnostics.Stopwatch.Frequency * 0.001 * 500
                    sw.Restart()
                    Do Until (sw.ElapsedTicks >= countms) Or (VXSerialPort.BytesToRead > 0)
                    Loop
                    sw.Stop()

                    If VXSerialPort.BytesToRead <> 0 Then
                        'receive  1 character from  serial port.
                        tempByte = CByte(VXSerialPort.ReadByte)
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & tempByte.ToString & vbCrLf
                        End If

                        If tempByte = &H50 Then 'P
                            ReceivedAck = True

                            Exit For
                        ElseIf tempByte = &H46 Then 'F
                            ReceivedAck = False
                            System.Threading.Thread.Sleep(1)
                        Else
                            ReceivedAck = True

                            Exit For
                        End If
                    Else
                        ReceivedAck = True
                        Exit For
                    End If
                Catch ex As Exception
                    ' A port error ends the stage and marks it as failed.
                    ReceivedAck = False
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    Exit Sub
                End Try
            Next
            ' The gap between graphic packets is 5 * UploadWordDelay milliseconds, five times the
            ' gap used after each prox record.
            countms = System.Diagnostics.Stopwatch.Frequency * 0.001 * (5 * UploadWordDelay)
            sw.Restart()
            Do While sw.ElapsedTicks < countms
            Loop

            sw.Stop()
            ' A failed packet aborts the graphic; the number shown is the 0-based packet index.
            If ReceivedAck = False Then
                MsgBox(RM.GetString("UploadError", culture) & "(" & cntr.ToString & ")[Graphic]")
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If

            ' Percent is cntr / 0.63, so packet 10 shows 16% and packet 63 shows 100%. The rounded
            ' string changes on every packet after the first, so the bar advances one step per
            ' packet from packet 1 on.
            If response <> (cntr / 0.63).ToString("F0", CultureInfo.InvariantCulture) Then
                response = (cntr / 0.63).ToString("F0", CultureInfo.InvariantCulture)
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                ToolStripStatusLabel1.Text = " " & (cntr / 0.63).ToString("F0", CultureInfo.InvariantCulture) & "%"
                Me.Refresh()
            End If

        Next
    End Sub

    ''' <summary>
    ''' Sends 2800 proximity records, fVXDatFiles entries 5000 to 7799, as 8-byte packets: six data
    ''' bytes, a checksum byte and 0x0D. Slots 0–1 hold the apartment, high byte first, with bit
    ''' 0x80 of slot 0 as the override flag. Slots 2–3 and 4–5 hold two numeric fields, each high
    ''' byte first.
    ''' </summary>
    Private Sub Upload4212Prox(ByRef ReceivedAck As Boolean, ByRef tempBytes As List(Of Byte), ByRef TempSpeed As Integer)
        Dim tempSend(17) As Byte
        Dim TempbyteArray() As Byte
        Dim response As String
        Dim ResendCounter As Integer
        Dim tempByte As Byte
        Dim countms As Double
        Dim sw As New System.Diagnostics.Stopwatch()
        Dim TempApt() As Byte
        Dim how As Integer
        Dim tempstr3 As String
        Dim ProxArray(5) As Byte
        response = "0"
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 100

        UploadSpeed.Text = UploadSpeed.Text

        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
            TempSpeed = CInt(UploadSpeed.SelectedIndex + 1)
        Else
            TempSpeed = 1
        End If

        'This code simply reads file of the VXData array, and sort out data to
        'send to the VX2X02PCDataArray
        For cntr = 0 To 2799 'START PROXS
            tempBytes.Clear()
            ' Mid is 1-based and works on the trimmed record. Characters 5–7 are the apartment,
            ' 8–15 and 16–23 are the two numbers, and character 24 is the override flag ("1" sets
            ' it).
            tempstr3 = Trim(fVXDatFiles(cntr + 5000))
            ' A record with a blank apartment or a blank number area is sent as the fixed empty
            ' pattern 7F FF 00 00 00 00.
            If Trim(Mid(tempstr3, 8, 16)) = "" Or Trim(Mid(tempstr3, 5, 3)) = "" Then

                ProxArray(0) = &H7F
                ProxArray(1) = &HFF
                ProxArray(2) = &H0
                ProxArray(3) = &H0
                ProxArray(4) = &H0
                ProxArray(5) = &H0

            Else
                ' "TTT" sends a fixed apartment byte pair, which depends on whether mnu4212 is
                ' checked.
                If Trim(Mid(tempstr3, 5, 3)) = "TTT" Then
                    If mnu4212.Checked Then
                        If Mid(tempstr3, 24, 1) = "1" Then
                            ProxArray(0) = &HB + &H80S 'BIT OVERRIDE
                        Else
                            ProxArray(0) = &HB
                        End If
                        ProxArray(1) = &HB8
                    Else
                        If Mid(tempstr3, 24, 1) = "1" Then
                            ProxArray(0) = &H4E + &H80S 'BIT OVERRIDE
                        Else
                            ProxArray(0) = &H4E
                        End If
                        ProxArray(1) = &H20
                    End If
                Else
                    If IsNumeric(Trim(Mid(tempstr3, 5, 3))) Then
                        ' The apartment goes high byte first into slots 0 and 1, e.g. "300" =
                        ' 0x012C gives 0x01, 0x2C. A non-numeric field is sent as apartment 0.
                        TempApt = BitConverter.GetBytes(CInt(Trim(Mid(tempstr3, 5, 3)))) 'get apartment number from first 3 digits of programming Code.
                        ProxArray(1) = TempApt(0)
                        If Mid(tempstr3, 24, 1) = "1" Then
                            ProxArray(0) = TempApt(1) + &H80S 'BIT OVERRIDE
                        Else
                            ProxArray(0) = TempApt(1)
                        End If
                    Else
                        ProxArray(1) = 0
                        If Mid(tempstr3, 24, 1) = "1" Then
                            ProxArray(0) = 0 + &H80S 'BIT OVERRIDE
                        Else
                            ProxArray(0) = 0
                        End If
                    End If 'end apartment number
                End If

                ' A blank or non-numeric field sends 00 00. Otherwise only the low 16 bits are
                ' kept, high byte in slot 2; for example, "00012345" is 0x3039, giving 0x30 then
                ' 0x39, and 70000 (0x11170) gives 0x11 then 0x70.
                If Trim(Mid(tempstr3, 8, 8)) = "" Or IsNumeric(Mid(tempstr3, 8, 8)) = False Then
                    ProxArray(3) = &H0
                    ProxArray(2) = &H0
                Else
                    how = CInt(Trim(Mid(tempstr3, 8, 8)))
                    TempApt = BitConverter.GetBytes(how)
                    ProxArray(3) = TempApt(0)
                    ProxArray(2) = TempApt(1)
                End If

                ' Characters 16–23 fill slots 4 and 5 by the same rules.
                If Trim(Mid(tempstr3, 16, 8)) = "" Or IsNumeric(Mid(tempstr3, 16, 8)) = False Then
                    ProxArray(5) = &H0
                    ProxArray(4) = &H0
                Else
                    how = CInt(Trim(Mid(tempstr3, 16, 8)))
                    TempApt = BitConverter.GetBytes(how)
                    ProxArray(5) = TempApt(0)
                    ProxArray(4) = TempApt(1)
                End If

            End If
            tempBytes.Clear()

            For ii = 0 To 5
                tempBytes.Add(ProxArray(ii))
            Next

            '===Calculate checksum START===
            how = 0
            ' The checksum is the low byte of the sum of the six bytes. For the empty pattern,
            ' 0x7F + 0xFF = 0x17E gives 0x7E, so the packet is 7F FF 00 00 00 00 7E 0D.
            For ii = 0 To 5
                tempSend(ii) = tempBytes(ii)
                how = how + tempBytes(ii)
            Next
            TempbyteArray = BitConverter.GetBytes(how)

            tempSend(6) = TempbyteArray(0)
            tempSend(7) = &HD

            '=== START TRANSMIT PROGRAM CODE
            'start transmit and check response code.

            For ResendCounter = 1 To 3
                ' The reply rules match the graphic stage, so a record fails only after three 'F'
                ' replies in a row.
                Try
                    If VXSerialPort.BytesToRead > 0 Then
                        VXSerialPort.DiscardInBuffer()
                    End If
                    'transmit word
                    For cc As Integer = 0 To 7
                        VXSerialPort.Write(tempSend, cc, 1)
                        ' Sent bytes are logged only for the first 100 records, while replies are
                        ' logged for every record.
                        If Debug_EN And cntr < 100 Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & tempSend(cc).ToString & vbCrLf
                        End If
                        countms = System.Diagnostics.Stopwatch.Frequency * 0.000001 * 100 * TempSpeed
                        sw.Restart()
                        Do While sw.ElapsedTicks < countms
                        Loop
                        sw.Stop()
                    Next

                    'count max 500 msec. wait for response
                    countms = System.Diagnostics.Stopwatch.Frequency * 0.001 * 500
                    sw.Restart()
                    Do Until (sw.ElapsedTicks >= countms) Or (VXSerialPort.BytesToRead > 0)

                    Loop
                    sw.Stop()

                    If VXSerialPort.BytesToRead <> 0 Then
                        'receive  1 character from  serial port.
                        tempByte = CByte(VXSerialPort.ReadByte)
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & tempByte.ToString & vbCrLf
                        End If

                        If tempByte = &H50 Then 'P
                            ReceivedAck = True
                            Exit For

                        ElseIf tempByte = &H46 Then 'F
                            ReceivedAck = False
                            System.Threading.Thread.Sleep(1)

                        Else
                            ReceivedAck = True

                            Exit For
                        End If
                    Else
                        ReceivedAck = True
                        Exit For
                    End If
                Catch ex As Exception
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    ReceivedAck = False
                    Exit Sub

                End Try
            Next
            ' The gap after each record is UploadWordDelay milliseconds.
            countms = System.Diagnostics.Stopwatch.Frequency * 0.001 * (1 * UploadWordDelay) 'short delay for MGC-3
            sw.Restart()
            Do While sw.ElapsedTicks < countms
            Loop

            sw.Stop()
            If ReceivedAck = False Then
                MsgBox(RM.GetString("UploadError", culture) & "(" & cntr.ToString & ")[Prox]")
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If


            ' Percent is cntr / 27.99, so record 280 shows 10% and record 2799 shows 100%. The
            ' rounded value changes about every 28 records, so the bar gets roughly one step per
            ' percent.
            If response <> (cntr / 27.99).ToString("F0", CultureInfo.InvariantCulture) Then
                response = (cntr / 27.99).ToString("F0", CultureInfo.InvariantCulture)
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1

                ToolStripStatusLabel1.Text = " " & (cntr / 27.99).ToString("F0", CultureInfo.InvariantCulture) & "%"

                Me.Refresh()

            End If

        Next
    End Sub

#End Region
End Class
