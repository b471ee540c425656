' Uploads a fixed 2048-record configuration image to a device over VXSerialPort, sending one
' 18-byte frame per record. The record index z decides which fVXDatFiles entries are packed into
' 16 data bytes: dialer settings, sender ID, 999 apartment entries split over two records each,
' three 16-character text fields, network settings, and 255 filler for every other index. Each
' frame gets a one-byte additive checksum and a carriage return. It is sent byte by byte with
' busy-wait pacing and must be answered by byte 80 within 500 ms, with up to three attempts. A
' missing acknowledgement or a serial exception ends the upload early; otherwise the progress bar
' and status label track the percentage.
Imports System
Imports System.IO.Ports
Imports System.Drawing
Imports System.Collections.Generic
Imports System.Data
Imports System.Windows.Forms
Imports System.Timers
Imports System.Text
Imports System.Threading
Imports HID_RAW_functions
Imports System.Globalization


Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Enable"

    ''' <summary>
    ''' TempSpeed is written back to the caller as a value from 1 to 10. ReceivedAck reports whether
    ''' the last frame was acknowledged, so False on return means the upload stopped early.
    ''' tempBytes must arrive empty, because record 0 appends to it without clearing while every
    ''' later record clears it first. UploadType "BLOCK" together with the RemoveLetters menu item
    ''' strips letters from apartment numbers.
    ''' </summary>
    Private Sub Upload4212Apartments(ByRef ReceivedAck As Boolean, ByRef tempBytes As List(Of Byte), ByRef TempSpeed As Integer, ByVal UploadType As String)
        Dim i As String
        Dim j, k As String
        Dim x As Integer
        Dim a As Byte
        Dim y As Integer
        Dim temp As Integer
        Dim b(17) As Byte
        Dim c As Byte()
        Dim enc As System.Text.Encoding
        Dim uni As Encoding = Encoding.Unicode
        Dim temp1, temp2 As Byte()
        Dim Bmp(5) As Byte
        Dim company(4) As Byte
        Dim sw As New Stopwatch
        Dim last_percent As String = "0"
        ' Windows-1255 (Hebrew) code page. Text fields are converted from UTF-16 to it so that
        ' each character becomes one device byte.
        enc = System.Text.Encoding.GetEncoding(1255)

        With UploadSpeed
            .Text = .Text
        End With
        ' Speed index 0–9 maps to a multiplier of 1–10. No selection (-1) or any other index falls
        ' back to 1, the fastest pacing. For example, index 4 gives 5, which means 500 µs between
        ' bytes.
        If (UploadSpeed.SelectedIndex >= 0) And (UploadSpeed.SelectedIndex <= 9) Then
            TempSpeed = UploadSpeed.SelectedIndex + 1
        Else
            TempSpeed = 1
        End If
        ' One pass per device record. z sets the record's position in the upload order and is the
        ' number shown in the UploadError message.
        For z As Integer = 0 To 2047 Step 1
            Select Case z
                ' Record 0 holds dialer settings: ten single bytes plus a 6-byte dial prefix,
                ' which makes exactly 16 as long as the prefix has at most 6 characters.
                Case 0
                    i = Trim(fVXDatFiles(1044))  ' Modem Line Off/ON
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                    i = Trim(fVXDatFiles(1041))  ' Dial Prefix Off/ON
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                    ' A stored 0 is sent as 1, a 2 stays 2, and anything else becomes 0, so stored
                    ' and device codes differ here.
                    i = Trim(fVXDatFiles(1042))  ' FSK/DTMF
                    If (i = "0") Then
                        tempBytes.Add(1)
                    ElseIf (i = "2") Then
                        tempBytes.Add(2)
                    Else
                        tempBytes.Add(0)
                    End If

                    i = Trim(fVXDatFiles(1043))  ' Pulse Off/ON
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                    i = Trim(fVXDatFiles(1034))  ' No of Dialing Lines
                    ' A non-numeric line count falls back to 5. A numeric one is sent as its value
                    ' and must fit in a byte.
                    If (IsNumeric(i)) Then
                        temp = i
                    Else
                        temp = 5
                    End If
                    tempBytes.Add(temp)

                    i = Trim(fVXDatFiles(1036))  ' Pulse Make/Brake
                    If (i = "US") Then
                        tempBytes.Add(1)
                    Else
                        tempBytes.Add(0)
                    End If

                    i = Trim(fVXDatFiles(1035))
                    ' Each digit becomes its numeric value and any other character becomes 255.
                    ' For example, "12#" gives 1, 2, 255, and the padding below adds three more
                    ' 255s.
                    For x = 1 To i.Length
                        If Not (Mid(i, x, 1) Like "[0-9]") Then
                            tempBytes.Add(255) ' prefix
                        Else
                            tempBytes.Add(CInt(Mid(i, x, 1))) ' prefix
                        End If
                    Next

                    If (i.Length < 6) Then
                        For x = 1 To 6 - i.Length
                            tempBytes.Add(255) ' prefix
                        Next
                    End If

                    i = Trim(fVXDatFiles(1037))  ' Flash Time - Off/On
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                    i = Trim(fVXDatFiles(1039))  ' Dial Tone Break Off/On
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                    i = Trim(fVXDatFiles(1040))  ' Transfer Confirmation Off/On
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                    i = Trim(fVXDatFiles(1038))  ' Call Back Confirmation Off/On
                    If (i = "0") Then
                        tempBytes.Add(0)
                    Else
                        tempBytes.Add(1)
                    End If

                ' Record 1 holds a 6-byte sending sequence, a packed type/tries byte, a packed
                ' language/response byte, a 6-byte call-back number, then call-back tries and wait
                ' time, 16 bytes in all.
                Case 1 ''''''''''' Sender ID     page 1

                    tempBytes.Clear()

                    i = Trim(fVXDatFiles(1009))  ' Call Sending Sequence
                    For x = 1 To i.Length
                        If Not (Mid(i, x, 1) Like "[0-9]") Then
                            tempBytes.Add(255) ' prefix
                        Else
                            tempBytes.Add(CInt(Mid(i, x, 1))) ' prefix
                        End If
                    Next
                    If (i.Length < 6) Then
                        For x = 1 To 6 - i.Length
                            tempBytes.Add(255) ' prefix
                        Next
                    End If

                    i = Trim(fVXDatFiles(1010))  ' Sequence Type
                    If (i = "Slave") Then
                        temp = 0
                    Else
                        temp = 128 ' Master
                    End If
                    ' Bit 7 marks Master and the low bits hold the dial tries, so Master with 3
                    ' tries gives 128 + 3 = 131. The tries entry must be numeric.
                    temp = temp + CInt(Trim(fVXDatFiles(1011)))   ' Dial Tries
                    tempBytes.Add(temp)


                    ' The language index goes in the high nibble; any name not listed gives 0.
                    i = Trim(fVXDatFiles(1012))  ' Language
                    Select Case (i)
                        Case "Italian"
                            temp = 0 + (1 * &H10)
                        Case "Spanish"
                            temp = 0 + (2 * &H10)
                        Case "Portugeuse"
                            temp = 0 + (3 * &H10)
                        Case "French"
                            temp = 0 + (4 * &H10)
                        Case "German"
                            temp = 0 + (5 * &H10)
                        Case "Czech"
                            temp = 0 + (6 * &H10)
                        Case "Croatian"
                            temp = 0 + (7 * &H10)
                        Case "Danish"
                            temp = 0 + (8 * &H10)
                        Case "Polish"
                            temp = 0 + (9 * &H10)
                        Case "Slovenian"
                            temp = 0 + (10 * &H10)
                        Case "Dutch"
                            temp = 0 + (11 * &H10)
                        Case "Norwegian"
                            temp = 0 + (12 * &H10)
                        Case "Hebrew"
                            temp = 0 + (13 * &H10)
                        Case Else
                            temp = 0 + (0 * &H10)
                    End Select

                    ' The response mode is added in the low nibble, so French (4 × 16 = 64) with
                    ' Combined (2) gives 66. An unmatched mode leaves only the language nibble.
                    i = Trim(fVXDatFiles(1013))  ' Response Messages
                    Select Case (i)
                        Case "None"
                            temp = temp + (0 * &H1)
                        Case "Individual"
                            temp = temp + (1 * &H1)
                        Case "Combined"
                            temp = temp + (2 * &H1)
                    End Select
                    tempBytes.Add(temp)

                    i = Trim(fVXDatFiles(1014))  ' Call Back Number
                    For x = 1 To i.Length
                        If Not (Mid(i, x, 1) Like "[0-9]") Then
                            tempBytes.Add(255) ' prefix
                        Else
                            tempBytes.Add(CInt(Mid(i, x, 1))) ' prefix
                        End If
                    Next
                    If (i.Length < 6) Then
                        For x = 1 To 6 - i.Length
                            tempBytes.Add(255) ' prefix
                        Next
                    End If

                    ' Implicit string-to-integer conversion; both values must be numeric and
                    ' within 0–255 to be added as bytes.
                    temp = Trim(fVXDatFiles(1015))  ' Call Back Tries
                    tempBytes.Add(temp)

                    temp = Trim(fVXDatFiles(1016))  ' Call Back Wait time
                    tempBytes.Add(temp)
                ' Apartment records come in pairs per fVXDatFiles entry. z \ 2 - 1 maps z=2 and
                ' z=3 to entry 0, and z=1998 and z=1999 to entry 998. Even z sends the name and
                ' odd z sends the numeric fields of the same entry.
                Case 2 To 1999 ' Apartments
                    tempBytes.Clear()
                    i = fVXDatFiles((z \ 2) - 1)
                    ' A blank entry becomes 56 spaces, so every Mid below, reaching up to
                    ' character 40, still finds text.
                    If (Trim(i) = "") Then
                        i = "                                                        "
                    End If
                    If (z Mod 2 = 0) Then
                        ' The name is characters 21–36, and each character converts to one
                        ' Windows-1255 byte. A blank name is flagged by 255 in the first byte
                        ' instead of a space.
                        j = Mid(i, 21, 16)
                        temp2 = uni.GetBytes(j)
                        temp1 = System.Text.Encoding.Convert(uni, enc, temp2)
                        If (Trim(j) = "") Then
                            tempBytes.Add(255)
                        Else
                            tempBytes.Add(temp1(0))
                        End If
                        ' Bytes 1–15 of the converted name follow unchanged; for a blank name
                        ' these are spaces.
                        For x = 1 To 16 - 1 Step 1
                            tempBytes.Add(temp1(x))
                        Next
                    Else
                        ' Apartment number, characters 4–9.
                        j = Mid(i, 4, 6) ' Apartment
                        If (UploadType = "BLOCK") Then
                            ' Any character above '9' (code 57) is blanked, then the rest is
                            ' trimmed and right-padded back to 6. For example, "12A" becomes "12"
                            ' followed by four spaces.
                            If (RemoveLettersToolStripMenuItem.Checked = True) Then
                                For y = 1 To 7 - 1
                                        If (Asc(Mid(j, y, 1)) > 57) Then
                                            Mid(j, y, 1) = " "
                                        End If
                                Next
                                j = Trim(j)
                                If (j.Length <> 6) Then
                                    j = j + Space(6 - j.Length)
                                End If
                            End If
                        End If
                        ' Spaces become 255 and digits their value. Letters are uppercased and
                        ' sent as their code minus 48, so 'a' and 'A' both give 17.
                        For x = 1 To 6 Step 1
                            If (Mid(j, x, 1) = " ") Then
                                tempBytes.Add(255)
                            Else
                                If (Asc(Mid(j, x, 1)) > 57) Then
                                    Try
                                        k = Mid(j, x, 1).ToUpper()
                                    Catch ex As Exception
                                        k = Mid(j, x, 1)
                                    End Try
                                    tempBytes.Add(Asc(k) - 48)
                                Else
                                    ' Assigning the one-character string to a byte converts it
                                    ' numerically, so '7' gives 7.
                                    tempBytes.Add(Mid(j, x, 1))
                                End If

                            End If
                        Next
                        ' Stack, characters 10–12. Blank text, a value over 255 or text that
                        ' cannot convert all become 255.
                        Try
                            j = Trim(Mid(i, 10, 3)) ' Stack
                            If (j = "") Then
                                tempBytes.Add(255)
                            ElseIf (j > 255) Then
                                tempBytes.Add(255)
                            Else
                                tempBytes.Add(j)
                            End If
                        Catch ex As Exception
                            tempBytes.Add(255)
                        End Try

                        ' Level, characters 13–14. A blank level defaults to 1; otherwise the text
                        ' must convert to a byte.
                        j = Trim(Mid(i, 13, 2)) ' Level
                        If (j = "") Then
                            tempBytes.Add(1)
                        Else
                            tempBytes.Add(j)
                        End If

                        ' Characters 15–20 are sent digit by digit with spaces as 255, like the
                        ' apartment number but without letter handling.
                        j = Mid(i, 15, 6)
                        For x = 1 To 6 Step 1
                            If (Mid(j, x, 1) = " ") Then
                                tempBytes.Add(255)
                            Else
                                tempBytes.Add(Mid(j, x, 1))
                            End If
                        Next

                        ' Duration, characters 37–39. The Try turns text that cannot become a byte
                        ' into 255.
                        j = Trim(Mid(i, 37, 3)) ' Duration
                        If (j = "") Then
                            tempBytes.Add(255)
                        Else
                            Try
                                tempBytes.Add(j)
                            Catch ex As Exception
                                tempBytes.Add(255)
                            End Try
                        End If

                        ' Character 40 is a flag: only "0" gives 0, and anything else, including a
                        ' blank, gives 255.
                        j = Trim(Mid(i, 40, 1))
                        If (j = "0") Then
                            tempBytes.Add(0)
                        Else
                            tempBytes.Add(255)
                        End If
                    End If

                ' Text record pair. z=2000 carries the first 16 characters of entry 1008 in
                ' Windows-1255, right-padded with spaces (32), and z=2001 is 16 copies of a
                ' constant fill byte. The next two pairs use the same layout for entries 1017 and
                ' 1033 with other fill bytes.
                Case 2000 To 2001 ' Company name

                    tempBytes.Clear()
                    If (z = 2000) Then
                        i = Mid(fVXDatFiles(1008), 1, 16)
                        tempBytes.Clear()
                        If (Trim(i) = "") Then
                            For a = 1 To 16 Step 1
                                tempBytes.Add(32)
                            Next
                        Else
                            temp2 = uni.GetBytes(i)
                            temp1 = System.Text.Encoding.Convert(uni, enc, temp2)
                            For x = 0 To temp1.Count - 1 Step 1
                                tempBytes.Add(temp1(x))
                            Next
                            ' Padding to 16 keeps the fixed 16-byte read in the checksum loop
                            ' valid for short text.
                            If (temp1.Count < 16) Then
                                For x = 1 To 16 - temp1.Count
                                    tempBytes.Add(32)
                                Next
                            End If
                        End If
                    Else
                        For x = 17 To 32 Step 1
                            tempBytes.Add(121)
                        Next
                    End If

                Case 2002 To 2003 ' Company name

                    tempBytes.Clear()
                    If (z = 2002) Then
                        i = Mid(fVXDatFiles(1017), 1, 16)
                        tempBytes.Clear()
                        If (Trim(i) = "") Then
                            For a = 1 To 16 Step 1
                                tempBytes.Add(32)
                            Next
                        Else
                            temp2 = uni.GetBytes(i)
                            temp1 = System.Text.Encoding.Convert(uni, enc, temp2)
                            For x = 0 To temp1.Count - 1 Step 1
                                tempBytes.Add(temp1(x))
                            Next
                            If (temp1.Count < 16) Then
                                For x = 1 To 16 - temp1.Count
                                    tempBytes.Add(32)
                                Next
                            End If
                        End If
                    Else
                        For x = 17 To 32 Step 1
                            tempBytes.Add(101)
                        Next
                    End If

                Case 2004 To 2005 ' Company name

                    tempBytes.Clear()
                    If (z = 2004) Then
                        i = Mid(fVXDatFiles(1033), 1, 16)
                        tempBytes.Clear()
                        If (Trim(i) = "") Then
                            For a = 1 To 16 Step 1
                                tempBytes.Add(32)
                            Next
                        Else
                            temp2 = uni.GetBytes(i)
                            temp1 = System.Text.Encoding.Convert(uni, enc, temp2)
                            For x = 0 To temp1.Count - 1 Step 1
                                tempBytes.Add(temp1(x))
                            Next
                            If (temp1.Count < 16) Then
                                For x = 1 To 16 - temp1.Count
                                    tempBytes.Add(32)
                                Next
                            End If
                        End If
                    Else
                        For x = 17 To 32 Step 1
                            tempBytes.Add(115)
                        Next
                    End If

                ' Network record: mode type (Main gives 1), an on/off flag and a port number,
                ' followed by 13 bytes of 255. z=2023 is all 255.
                Case 2022 To 2023

                    tempBytes.Clear()
                    If (z = 2022) Then
                        i = Trim(fVXDatFiles(1020))  ' Network Mode Type
                        If (i = "Main") Then
                            tempBytes.Add(1)
                        Else
                            tempBytes.Add(0)
                        End If

                        i = Trim(fVXDatFiles(1045))  ' Network Mode Off/On
                        If (i = "1") Then
                            tempBytes.Add(1)
                        Else
                            tempBytes.Add(0)
                        End If

                        i = Trim(fVXDatFiles(1019))  ' Port number
                        ' A non-numeric port or one of 256 or more falls back to 45, so the value
                        ' always fits in one byte.
                        If (IsNumeric(i)) Then
                            If (CInt(i) < 256) Then
                                tempBytes.Add(CInt(i))
                            Else
                                tempBytes.Add(45)
                            End If
                        Else
                            tempBytes.Add(45)
                        End If
                        For x = 3 To 15 Step 1
                            tempBytes.Add(255)
                        Next
                    Else
                        For x = 0 To 15 Step 1
                            tempBytes.Add(255)
                        Next
                    End If
                ' Indexes 2006–2021 and 2024–2047 are filler records of sixteen 255 bytes.
                Case Else
                    tempBytes.Clear()
                    For x = 0 To 15 Step 1
                        tempBytes.Add(255)
                    Next
            End Select
            ' The frame is 16 data bytes, a checksum and CR (13). Only tempBytes(0) to
            ' tempBytes(15) are read, so any extra bytes are ignored. On little-endian machines
            ' c(0) is the low byte of the sum: sixteen 255s sum to 4080 = 0xFF0, giving 240.
            temp = 0
            For x = 0 To 15 Step 1
                b(x) = tempBytes(x)
                temp = temp + tempBytes(x)
            Next
            c = BitConverter.GetBytes(temp)
            b(16) = c(0)
            b(17) = 13

            ' Up to three attempts per frame; the loop leaves early only on an acknowledgement.
            For retry As Integer = 1 To 3
                Try
                    ' Stale input is dropped first, so a leftover byte from an earlier frame
                    ' cannot be read as this frame's reply.
                    If (VXSerialPort.BytesToRead > 0) Then
                        VXSerialPort.DiscardInBuffer()
                    End If
                    ' Bytes go out one at a time with a busy-wait of 100 µs × TempSpeed after
                    ' each. TempSpeed 3 waits 300 µs per byte, which is 5.4 ms per 18-byte frame.
                    For byteIndex As Integer = 0 To (18 - 1)
                        VXSerialPort.Write(b, byteIndex, 1)
                        ' Sent bytes are logged only while z is below 100, while received bytes
                        ' are logged for every record.
                        If (Debug_EN And z < 100) Then
                            TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " >>> " + b(byteIndex).ToString() + vbCrLf
                        End If
                        Dim freq = Stopwatch.Frequency
                        Dim Delay = freq * 0.000001 * 100 * TempSpeed
                        sw.Restart()
                        Do While (sw.ElapsedTicks < Delay)
                        Loop
                        sw.Stop()
                    Next
                    Dim freq_2 = Stopwatch.Frequency
                    ' Waits up to 500 ms and stops as soon as any byte arrives.
                    Dim Delay_2 = freq_2 * 0.001 * 500
                    sw.Restart()
                    Do Until ((sw.ElapsedTicks >= Delay_2) Or (VXSerialPort.BytesToRead > 0))
                    Loop
                    sw.Stop()
                    If (VXSerialPort.BytesToRead <> 0) Then
                        a = VXSerialPort.ReadByte()
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + a.ToString() + vbCrLf
                        End If

                        ' 80 is the acknowledgement. 70 and any other byte count as failure and
                        ' cause a 1 ms pause before the next attempt. No reply within 500 ms
                        ' retries at once.
                        If (a = 80) Then
                            ReceivedAck = True
                            Exit For
                        ElseIf (a = 70) Then
                            ReceivedAck = False
                            Thread.Sleep(1)
                        Else
                            ReceivedAck = False
                            Thread.Sleep(1)
                        End If
                    Else
                        ReceivedAck = False
                    End If
                Catch ex As Exception
                    ' Any serial exception ends the whole upload immediately, marks the link
                    ' offline and leaves ReceivedAck False. Progress is not reset on this path.
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    ReceivedAck = False
                    Exit Sub
                End Try
            Next
            Dim freq_3 = Stopwatch.Frequency
            ' A gap of UploadWordDelay milliseconds follows each record, whether or not it was
            ' acknowledged.
            Dim Delay_3 = freq_3 * 0.001 * 1 * UploadWordDelay
            sw.Restart()
            Do While (sw.ElapsedTicks < Delay_3)
            Loop
            sw.Stop()
            ' After three failed attempts the upload stops, reports the failing record number z
            ' and clears progress and status.
            If (ReceivedAck = False) Then
                MsgBox(RM.GetString("UploadError", culture) + "(" + z.ToString + ")")
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' The percentage is z / 20.47 rounded, so z=2047 shows 100. The bar steps by 1 only
            ' when the rounded value changes: z=10 (0.49) still shows 0 and z=11 (0.54) moves to
            ' 1, giving at most 100 steps over the upload.
            If (last_percent <> (z / 20.47).ToString("F0", CultureInfo.InvariantCulture)) Then
                last_percent = (z / 20.47).ToString("F0", CultureInfo.InvariantCulture)
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                ToolStripStatusLabel1.Text = " " + (z / 20.47).ToString("F0", CultureInfo.InvariantCulture) + "%"
                ' Refresh forces an immediate repaint, so the new percentage shows while the loop
                ' keeps running.
                Me.Refresh()
            End If
        Next

        ' A final wait of up to 10 ms, ending early if the device sends anything.
        Dim freq_4 = Stopwatch.Frequency
        Dim Delay_4 = freq_4 * 0.001 * 10
        sw.Restart()
        Do Until ((sw.ElapsedTicks >= Delay_4) Or (VXSerialPort.BytesToRead > 0))
        Loop
        sw.Stop()
    End Sub

#End Region

End Class
