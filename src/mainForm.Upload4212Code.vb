' Uploads up to 2800 records to the device over VXSerialPort, one 7-byte frame per record, built
' from text lines of fVXDatFiles. CBSecurityLevel decides which text line and which columns each
' record is read from. Each frame holds five data bytes, a one-byte additive checksum and a
' carriage return. It is written byte by byte with busy-wait pauses scaled by the chosen speed,
' and the device's single reply byte decides whether the frame is resent. Progress is shown in the
' tool strip, and ReceivedAck, tempBytes and TempSpeed are handed back to the caller through
' ByRef.
Imports System.Threading
Imports VX2X02PC.VXSerial
Imports VX2X02PC.VXdatFiles

Imports System.Globalization


Partial Public Class mainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' ReceivedAck ends False when the upload stopped on a failure, tempBytes is left holding the
    ''' five data bytes of the last record built, and TempSpeed receives the speed step 1 to 10.
    ''' </summary>
    Private Sub Upload4212Code(ByRef ReceivedAck As Boolean, ByRef tempBytes As List(Of Byte), ByRef TempSpeed As Integer)

        ' Only elements 0 to 6 are filled and sent.
        Dim DataRecord(17) As Byte 'When sending, it contains complete data record (18 bytes)
        Dim RecData(4) As Byte 'When recording, it contains fields from data record (5 bytes, not including checksums)
        Dim RecChkSum() As Byte
        Dim RecChkSumSingleByte As Byte
        Dim RecChkSumInteger As Integer

        Dim Instruction As String
        Dim TempDataString As String, TempInfoString As String

        Dim sw As New Stopwatch
        Dim ticksRequired As Double

        ' Instruction holds the last percentage shown, as text, and also gates debug logging
        ' below.
        Instruction = "0"

        '--------setting progress bar
        ToolStripProgressBar1.Value = 0
        ' A maximum of 100 matches the progress computed below: ii / 27.99 runs from 0 to 100, and
        ' the bar moves one step each time the rounded percentage changes.
        ToolStripProgressBar1.Maximum = 100


        UploadSpeed.Text = UploadSpeed.Text
        ' Indices 0 to 9 map to speed steps 1 to 10; no selection (-1) or any other index falls
        ' back to 1.
        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
            TempSpeed = UploadSpeed.SelectedIndex + 1
        Else
            TempSpeed = 1
        End If

        For ii = 0 To 2799

            tempBytes.Clear()
            ' Each index ii reads two lines, the data line at offset 1300 and the info line at
            ' offset 5000. Trim removes trailing blanks, so a Mid past the end returns "" and
            ' counts as blank below.
            TempDataString = Trim(fVXDatFiles(ii + 1300))
            TempInfoString = Trim(fVXDatFiles(ii + 5000))

            ' Security level index 1 builds the record from the info line (time at columns 5-7,
            ' flag at 24, digits at 25-30); any other level uses the data line.
            If CBSecurityLevel.SelectedIndex = 1 Then
                ' A blank digit field produces the empty record 7F FF FF FF FF.
                If Trim(Mid(TempInfoString, 25, 6)) = "" Then
                    RecData(0) = &H7F
                    RecData(1) = &HFF
                    RecData(2) = &HFF
                    RecData(3) = &HFF
                    RecData(4) = &HFF
                Else
                    ' The time text "TTT" becomes fixed bytes chosen by mnu4212.Checked, with the
                    ' flag column setting bit 7 of the first byte.
                    If Trim(Mid(TempInfoString, 5, 3)) = "TTT" Then
                        If mnu4212.Checked Then
                            If Mid(TempInfoString, 24, 1) = "1" Then
                                RecData(0) = &H8B
                            Else
                                RecData(0) = &HB
                            End If
                            RecData(1) = &HB8
                        Else
                            If Mid(TempInfoString, 24, 1) = "1" Then
                                RecData(0) = &HCE
                            Else
                                RecData(0) = &H4E
                            End If
                            RecData(1) = &H20
                        End If

                    ElseIf Trim(Mid(TempInfoString, 5, 3)) <> "" Then
                        ' BitConverter gives the bytes low first, so index 1 is the high byte and
                        ' index 0 the low. Example "250" is &H00FA, giving RecData(0)=&H00 (or
                        ' &H80 with flag "1") and RecData(1)=&HFA.
                        Dim tempArray As Byte() = BitConverter.GetBytes(CInt(Trim(Mid(TempInfoString, 5, 3))))
                        If Mid(TempInfoString, 24, 1) = "1" Then
                            RecData(0) = tempArray(1) + &H80
                        Else
                            RecData(0) = tempArray(1)
                        End If

                        RecData(1) = tempArray(0)
                    Else 'Unused time parameter
                        If Mid(TempInfoString, 14, 1) = "1" Then
                            RecData(0) = &H80
                        Else
                            RecData(0) = &H0
                        End If
                        RecData(1) = &H0
                    End If

                    ' Each digit becomes a nibble, two per byte with the first digit high; a blank
                    ' or non-numeric column gives nibble F. Example digits "1234" then nothing: 12
                    ' 34 FF.
                    If Trim(Mid(TempInfoString, 25, 1)) = "" Or Not IsNumeric(Mid(TempInfoString, 25, 1)) Then
                        RecData(2) = &HF0
                    Else
                        RecData(2) = CInt(Mid(TempInfoString, 25, 1)) * 16
                    End If

                    If Trim(Mid(TempInfoString, 26, 1)) = "" Or Not IsNumeric(Mid(TempInfoString, 26, 1)) Then
                        RecData(2) += &HF
                    Else
                        RecData(2) += CInt(Mid(TempInfoString, 26, 1))
                    End If

                    If Trim(Mid(TempInfoString, 27, 1)) = "" Or Not IsNumeric(Mid(TempInfoString, 27, 1)) Then
                        RecData(3) = &HF0
                    Else
                        RecData(3) = CInt(Mid(TempInfoString, 27, 1)) * 16
                    End If

                    If Trim(Mid(TempInfoString, 28, 1)) = "" Or Not IsNumeric(Mid(TempInfoString, 28, 1)) Then
                        RecData(3) += &HF
                    Else
                        RecData(3) += CInt(Mid(TempInfoString, 28, 1))
                    End If

                    If Trim(Mid(TempInfoString, 29, 1)) = "" Or Not IsNumeric(Mid(TempInfoString, 29, 1)) Then
                        RecData(4) = &HF0
                    Else
                        RecData(4) = CInt(Mid(TempInfoString, 29, 1)) * 16
                    End If

                    If Trim(Mid(TempInfoString, 30, 1)) = "" Or Not IsNumeric(Mid(TempInfoString, 30, 1)) Then
                        RecData(4) += &HF
                    Else
                        RecData(4) += CInt(Mid(TempInfoString, 30, 1))
                    End If

                End If

            Else
                ' In the data-line branch, a blank time also yields the empty record.
                If Trim(Mid(TempDataString, 8, 6)) = "" Or Trim(Mid(TempDataString, 5, 3)) = "" Then
                    RecData(0) = &H7F
                    RecData(1) = &HFF
                    RecData(2) = &HFF
                    RecData(3) = &HFF
                    RecData(4) = &HFF
                Else
                    ' Same encoding as the info branch, but reading the time at columns 5-7, the
                    ' flag at column 14 and the digits at columns 8-13.
                    If Trim(Mid(TempDataString, 5, 3)) = "TTT" Then
                        If mnu4212.Checked Then
                            If Mid(TempDataString, 14, 1) = "1" Then
                                RecData(0) = &H8B
                            Else
                                RecData(0) = &HB
                            End If
                            RecData(1) = &HB8
                        Else
                            If Mid(TempDataString, 14, 1) = "1" Then
                                RecData(0) = &HCE
                            Else
                                RecData(0) = &H4E
                            End If
                            RecData(1) = &H20
                        End If

                    ElseIf Trim(Mid(TempDataString, 5, 3)) <> "" Then
                        Dim tempArray As Byte() = BitConverter.GetBytes(CInt(Trim(Mid(TempDataString, 5, 3))))
                        If Mid(TempDataString, 14, 1) = "1" Then
                            RecData(0) = tempArray(1) + &H80
                        Else
                            RecData(0) = tempArray(1)
                        End If

                        RecData(1) = tempArray(0)
                    Else 'Unused time parameter
                        If Mid(TempDataString, 14, 1) = "1" Then
                            RecData(0) = &H80
                        Else
                            RecData(0) = &H0
                        End If
                        RecData(1) = &H0
                    End If

                    If Trim(Mid(TempDataString, 8, 1)) = "" Or Not IsNumeric(Mid(TempDataString, 8, 1)) Then
                        RecData(2) = &HF0
                    Else
                        RecData(2) = CInt(Mid(TempDataString, 8, 1)) * 16
                    End If

                    If Trim(Mid(TempDataString, 9, 1)) = "" Or Not IsNumeric(Mid(TempDataString, 9, 1)) Then
                        RecData(2) += &HF
                    Else
                        RecData(2) += CInt(Mid(TempDataString, 9, 1))
                    End If

                    If Trim(Mid(TempDataString, 10, 1)) = "" Or Not IsNumeric(Mid(TempDataString, 10, 1)) Then
                        RecData(3) = &HF0
                    Else
                        RecData(3) = CInt(Mid(TempDataString, 10, 1)) * 16
                    End If

                    If Trim(Mid(TempDataString, 11, 1)) = "" Or Not IsNumeric(Mid(TempDataString, 11, 1)) Then
                        RecData(3) += &HF
                    Else
                        RecData(3) += CInt(Mid(TempDataString, 11, 1))
                    End If

                    If Trim(Mid(TempDataString, 12, 1)) = "" Or Not IsNumeric(Mid(TempDataString, 12, 1)) Then
                        RecData(4) = &HF0
                    Else
                        RecData(4) = CInt(Mid(TempDataString, 12, 1)) * 16
                    End If

                    If Trim(Mid(TempDataString, 13, 1)) = "" Or Not IsNumeric(Mid(TempDataString, 13, 1)) Then
                        RecData(4) += &HF
                    Else
                        RecData(4) += CInt(Mid(TempDataString, 13, 1))
                    End If

                End If
            End If

            ' Copying the record into tempBytes lets the caller see the last record built.
            tempBytes.Clear()
            For i = 0 To 4
                tempBytes.Add(RecData(i))
            Next

            ' The checksum is the sum of the five data bytes, keeping only its low byte. Example
            ' 00 FA 12 34 FF sums to 575 = &H23F, so DataRecord(5)=&H3F.
            RecChkSumInteger = 0
            For i = 0 To 4
                DataRecord(i) = tempBytes(i)
                RecChkSumInteger += tempBytes(i)
            Next
            RecChkSum = BitConverter.GetBytes(RecChkSumInteger)
            DataRecord(5) = RecChkSum(0)
            ' The carriage return ends the 7-byte frame.
            DataRecord(6) = &HD
            '-------Writing data record
            For i = 1 To 3

                '-------Code to send the data record
                Try
                    ' Each record gets up to three attempts; stale input is discarded first so the
                    ' reply read below belongs to this frame.
                    If VXSerialPort.BytesToRead > 0 Then VXSerialPort.DiscardInBuffer()
                    'Sending data record in bytes
                    For j = 0 To 6

                        ' Bytes go out one at a time, with a pause after each.
                        VXSerialPort.Write(DataRecord, j, 1)
                        ' Logging of sent bytes stops once the shown percentage reaches 100, since
                        ' Instruction holds that percentage.
                        If Debug_EN = True And CDbl(Instruction) < 100 Then
                            TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " >>> " & DataRecord(j).ToString & vbCrLf
                        End If

                        ' The pause is 100 µs times the speed step, counted in Stopwatch ticks by
                        ' a busy loop; step 10 gives 1 ms per byte.
                        ticksRequired = Stopwatch.Frequency * 0.000001 * 100 * TempSpeed 'delay of 100 microsec per speed step
                        sw.Restart()
                        While Not sw.ElapsedTicks >= ticksRequired
                        End While
                        sw.Stop()
                    Next j

                    ' Waits at most 500 ms, ending early as soon as any reply byte arrives.
                    ticksRequired = Stopwatch.Frequency * 0.001 * 500 'delay =500 ms (500/1000=0.5sec)
                    sw.Restart()
                    While Not (sw.ElapsedTicks >= ticksRequired Or VXSerialPort.BytesToRead > 0)
                    End While
                    sw.Stop()
                    'Checking if ack received
                    If VXSerialPort.BytesToRead <> 0 Then
                        RecChkSumSingleByte = VXSerialPort.ReadByte 'Receiving byte from serial port (acknowledgment after sending))
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " <<< " & RecChkSumSingleByte.ToString & vbCrLf
                        End If

                        ' Only 'F' (70) causes a resend; 'P' (80), any other byte and no reply all
                        ' end the attempts with ReceivedAck True. If all three attempts get 'F',
                        ' ReceivedAck stays False and the upload stops below.
                        If RecChkSumSingleByte = 80 Then ' char P was received
                            ReceivedAck = True
                            Exit For
                        ElseIf RecChkSumSingleByte = 70 Then ' char F was received, Redo Upload
                            ReceivedAck = False
                            Thread.Sleep(1)
                        Else  ' Anything else was received, Redo Upload
                            ReceivedAck = True
                            Exit For
                        End If
                    Else 'If no ack after pausing
                        ReceivedAck = True
                        Exit For
                    End If

                Catch ex As Exception
                    ' A serial error leaves the method at once and marks the link offline; unlike
                    ' the failure path below, the progress bar and status label are not reset
                    ' here.
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    ReceivedAck = False
                    Exit Sub
                End Try

            Next i

            'delay between each writing of registers
            ticksRequired = Stopwatch.Frequency * 0.001 * (1 * UploadWordDelay)
            ' Busy-waits UploadWordDelay milliseconds after every record, whatever the reply was.
            sw.Restart()
            While Not sw.ElapsedTicks >= ticksRequired
            End While
            sw.Stop()
            'End of delay code
            'if time out while receiving ack
            If ReceivedAck = False Then
                ' The message reports the index ii of the failing record; the loop then ends, so
                ' no later records are sent.
                MsgBox(RM.GetString("UploadError", culture) & "(" & ii.ToString & ")[code]")
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit For
            Else
                ' The percentage is ii / 27.99 rounded to a whole number: ii=14 gives 0.50, shown
                ' as "1", and ii=2799 gives exactly 100. The bar and label update only when this
                ' text changes, so there are at most 100 updates.
                If Instruction <> (ii / 27.99).ToString("F0", CultureInfo.InvariantCulture) Then
                    Instruction = (ii / 27.99).ToString("F0", CultureInfo.InvariantCulture)
                    ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                    ToolStripStatusLabel1.Text = " " & (ii / 27.99).ToString("F0", CultureInfo.InvariantCulture) & "%"
                    ' Refresh repaints at once, since the busy-wait loops keep the form from
                    ' handling paint messages on its own.
                    Me.Refresh()
                End If
            End If

        Next ii


    End Sub

End Class
