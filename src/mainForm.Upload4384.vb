' Builds a 48-row by 32-byte image from fVXDatFiles entries and uploads it over VXSerialPort. Each
' row goes out as two 18-byte frames: 16 data bytes, the low byte of their sum, and a carriage
' return. Bytes are written one at a time with a busy-wait between them whose length scales with
' the selected upload speed. After each frame the code waits up to one second for a reply byte and
' stops the whole upload unless that byte is 80. A port exception ends the upload and marks the
' link offline.
Imports System.Threading
Imports System.Globalization.CultureInfo
Imports System.Resources
Imports System.Globalization
Imports System.Text


Partial Public Class mainForm
    Inherits Form


#Region "Public Variables"

#End Region

    'Upload transcode
    Private Sub Upload4384(ByVal UploadType As String)
        ' Row 0 is a header, rows 1-42 come from worksheet lines, rows 45 and 46 carry single
        ' flags, and rows 43, 44 and 47 are filled with &HFF.
        Dim datBinData(47, 31) As Byte
        ' One frame: indexes 0-15 are data, 16 is the checksum and 17 is the &HD terminator.
        Dim reTxBin(17) As Byte
        Dim bChar As Byte
        Dim datCurrentLine As String = ""
        Dim aChecksum() As Byte
        Dim ByteResponse As Boolean = False
        Dim TimeOut As Boolean = False
        Dim TimeLimit As Double
        Dim TimeLimit3 As Double
        Dim MaxCounts As Integer
        Dim Speed As Integer
        Dim Watch As Stopwatch
        Watch = New Stopwatch()
        ' Code page 855 is the target encoding for the 16-character text field of each row.
        Dim asciiEncoding As Encoding = System.Text.Encoding.GetEncoding(855)
        Dim unicodeEncoding As Encoding = System.Text.Encoding.Unicode

        UploadSpeed.Text = UploadSpeed.Text
        ' Speed is the list index plus one, 1 to 10, and defaults to 1 for no selection. It
        ' multiplies the per-byte gap computed further down.
        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
            Speed = UploadSpeed.SelectedIndex + 1
        Else
            Speed = 1
        End If
        datCurrentLine = ("t")
        fVXSerial.SetSerialPort("LocalReceive")

        ' check master code
        If Not CheckMasterCode(datCurrentLine) Then
        Else
            ' The upload goes ahead only when CheckMasterCode returns False.
            Exit Sub
        End If

        ' transmit information
        serialTimer.Enabled = False
        ' Disabling serialTimer stops its Tick handler while the upload owns the port.
        Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' One progress step per row, so the bar reaches 48 after row 47.
        ToolStripProgressBar1.Maximum = 48
        If UploadType = "BLOCK" Then
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & _
            (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")"
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If

        UpdateView()
        For i = 0 To 47
            ' i / 0.47 maps rows to a percentage: row 10 shows 21% and row 47 shows 100%.
            ToolStripStatusLabel1.Text = " " & (i / 0.47).ToString("F0", CultureInfo.InvariantCulture) & "%"

            ' update data grid after every 5 lines
            If i Mod 5 = 0 Then
                ' Repaints the form on rows 0, 5, 10, … 45 because the busy-waits below block the
                ' UI thread.
                Refresh()
            End If

            ' depending on i, generate specific data for transmit 
            Select Case i
                Case 0
                    ' first line of datCurrentLine contains info about block right now only TXT, but can be expand to tones
                    For q As Integer = 0 To 15
                        ' Header layout: 0-15 are spaces, 16-21 and 23 are &HFF, 22 comes from
                        ' entry 1011, 24-29 hold digits from entry 1014, and 30 and 31 come from
                        ' entries 1015 and 1016.
                        datBinData(0, q) = &H20
                    Next
                    For q As Integer = 16 To 21
                        datBinData(0, q) = &HFF
                    Next
                    Dim TempNum As Integer = 0
                    TempNum += CInt(Trim(fVXDatFiles(1011)))
                    datBinData(0, 22) = CByte(TempNum)
                    datBinData(0, 23) = &HFF
                    datCurrentLine = Trim(fVXDatFiles(1014))
                    For b = 1 To datCurrentLine.Length
                        If Not (Mid(datCurrentLine, b, 1) Like "[0-9]") Then
                            ' Each digit character is stored as its numeric value, and anything
                            ' else becomes &HFF. For example, "123" gives 01 02 03, and the
                            ' padding loop adds FF FF FF.
                            datBinData(0, b + 23) = &HFF
                        Else
                            datBinData(0, b + 23) = CInt(Mid(datCurrentLine, b, 1))
                        End If
                    Next
                    If datCurrentLine.Length < 6 Then
                        For b = 1 To (6 - datCurrentLine.Length)
                            datBinData(0, b + 23 + datCurrentLine.Length) = &HFF
                        Next
                    End If
                    TempNum = Trim(fVXDatFiles(1015))
                    datBinData(0, 30) = CByte(TempNum)
                    TempNum = Trim(fVXDatFiles(1016))
                    datBinData(0, 31) = CByte(TempNum)
                ' Worksheet lines are read by 1-based position: 4-9 is a six-character code, 10-12
                ' a block number, 13-14 a pocket ID, and 21-36 a 16-character text.
                Case 1 To 42 ' reading data from worksheet, translate to ASCII(855) and preparation for upload

                    'store string from worksheet into datCurrentLine
                    datCurrentLine = fVXDatFiles(i - 1)

                    'Add block number information before upload (for TX block upload)
                    If UploadType = "BLOCK" Then
                        ' For a block upload, a line whose pocket ID is blank, non-numeric or not
                        ' equal to the selected block number has its text and code blanked. With
                        ' the third block selected, "03" is kept and "05" is cleared. Such rows
                        ' still go out, with &HFF text and code bytes.
                        If (ToolStripBlockNumber.SelectedIndex <> -1) Then
                            Try
                                If Trim(Mid(datCurrentLine, 13, 2)) = "" Then
                                    Mid(datCurrentLine, 21, 16) = Space(16)
                                    Mid(datCurrentLine, 4, 6) = Space(6)
                                ElseIf CInt(Trim(Mid(datCurrentLine, 13, 2))) <> ToolStripBlockNumber.SelectedIndex + 1 Then
                                    Mid(datCurrentLine, 21, 16) = Space(16)
                                    Mid(datCurrentLine, 4, 6) = Space(6)
                                End If
                            Catch ex As Exception
                                Mid(datCurrentLine, 21, 16) = Space(16)
                                Mid(datCurrentLine, 4, 6) = Space(6)
                            End Try
                        End If
                    End If
                    'select only TXT part, translate it into byte array and then from Unicode into ASCII(855)
                    Dim txt As String = Mid(datCurrentLine, 21, 16)
                    ' Encodes the text to UTF-16 and then converts it to code page 855. The loop
                    ' below reads indexes 0-15, so the text field must yield 16 bytes.
                    Dim unicodeBytes As Byte() = unicodeEncoding.GetBytes(txt)
                    Dim asciiBytes As Byte() = System.Text.Encoding.Convert(unicodeEncoding, asciiEncoding, unicodeBytes)
                    If Trim(txt) = "" Then
                        ' A blank text marks the row empty with &HFF in byte 0. The other 15 bytes
                        ' still come from the converted spaces.
                        datBinData(i, 0) = &HFF
                    Else
                        datBinData(i, 0) = asciiBytes(0)
                    End If
                    For j = 1 To 15
                        datBinData(i, j) = asciiBytes(j)
                    Next
                    'translate digits from Unicode into super setting for and store it in datBinData array
                    Dim TempString As String = Mid(datCurrentLine, 4, 6)
                    ' With RemoveLetters on, every character above '9' becomes a space, and the
                    ' rest is trimmed and right-padded to six characters. "A12B3 " becomes "12 3
                    ' ".
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked Then
                        For j = 1 To 6
                            If Asc(Mid(TempString, j, 1)) > 57 Then
                                Mid(TempString, j, 1) = " "
                            End If
                        Next
                        TempString = Trim(TempString)
                        If TempString.Length <> 6 Then
                            TempString = TempString & Space(6 - TempString.Length)
                        End If
                    End If

                    For j = 1 To 6
                        If Mid(TempString, j, 1) = " " Then
                            ' Code bytes 16-21: a space becomes &HFF, a character above '9' is
                            ' upper-cased and stored as its code minus 48 ('A' gives 17), and a
                            ' digit is stored as its value ('7' gives 7).
                            datBinData(i, j + 15) = &HFF
                        ElseIf Asc(Mid(TempString, j, 1)) > 57 Then
                            Dim Temp As String = ""
                            Try
                                Temp = Mid(TempString, j, 1) ' read only single character
                                Temp = Temp.ToUpper
                            Catch ex As Exception
                                Temp = Mid(TempString, j, 1) ' read only single character
                            End Try

                            datBinData(i, j + 15) = Asc(Temp) - 48
                        Else
                            datBinData(i, j + 15) = Mid(TempString, j, 1)
                        End If
                    Next

                    'generate Block number data
                    Try
                        ' A blank block number, one above 255, or one that fails conversion
                        ' (including negatives, which overflow a byte) becomes &HFF.
                        TempString = Trim(Mid(datCurrentLine, 10, 3))
                        If TempString = "" Then
                            datBinData(i, 22) = &HFF
                        ElseIf CInt(TempString) > 255 Then
                            datBinData(i, 22) = &HFF
                        Else
                            datBinData(i, 22) = CInt(TempString)
                        End If
                    Catch ex As Exception
                        datBinData(i, 22) = &HFF
                    End Try


                    'generate TX Pocket ID data
                    TempString = Trim(Mid(datCurrentLine, 13, 2))
                    If TempString = "" Then
                        ' A blank pocket ID defaults to 1, and a non-numeric one becomes &HFF.
                        datBinData(i, 23) = &H1
                    Else
                        Try
                            datBinData(i, 23) = CInt(TempString)
                        Catch ex As Exception
                            datBinData(i, 23) = &HFF
                        End Try
                    End If

                    'generate unused data
                    For j = 24 To 29
                        datBinData(i, j) = &HFF
                    Next

                    'generate TX Pocket ID expansion
                    datBinData(i, 30) = &HFF
                    datBinData(i, 31) = &HFF
                Case 45 'MENU tranformation (treated as TXT)
                    datCurrentLine = Trim(fVXDatFiles(1046))
                    If datCurrentLine = "1" Then
                        ' The MENU flag is 1 only when entry 1046 is exactly "1".
                        datBinData(i, 0) = &H1
                    Else
                        datBinData(i, 0) = 0
                    End If
                    For j = 1 To 31
                        datBinData(i, j) = &HFF
                    Next
                Case 46 'PROGRAM transformation (treated as TXT)
                    datCurrentLine = Trim(fVXDatFiles(1020))
                    If datCurrentLine = "Main" Then
                        ' The PROGRAM flag is 1 only when entry 1020 is exactly "Main".
                        datBinData(i, 0) = &H1
                    Else
                        datBinData(i, 0) = 0
                    End If
                    For j = 1 To 31
                        datBinData(i, j) = &HFF
                    Next
                Case Else
                    For j = 0 To 31
                        datBinData(i, j) = &HFF
                    Next
            End Select

            ' j selects bytes 0-15 and then 16-31 of the row. Each half is sent and acknowledged
            ' separately.
            For j = 0 To 31 Step 16 'two uploads per line
                'prepare reTxBin for upload
                Dim datCurrentLineChkSum As Integer = 0
                For z = 0 To 15
                    reTxBin(z) = datBinData(i, z + j)
                    datCurrentLineChkSum = datCurrentLineChkSum + datBinData(i, z + j) 'addup numbers for checksum
                Next
                ' The checksum is the first byte from BitConverter, which is the low byte on
                ' little-endian platforms. Sixteen &HFF bytes sum to 4080 (&HFF0), giving &HF0,
                ' and sixteen spaces sum to 512 (&H200), giving 0.
                aChecksum = BitConverter.GetBytes((datCurrentLineChkSum))
                reTxBin(16) = aChecksum(0)
                reTxBin(17) = &HD
                Try
                    'PRIPRAVE= presuneme se na druhou casovou motyku
                    'presunuto primo do smycky
                    If VXSerialPort.BytesToRead > 0 Then VXSerialPort.DiscardInBuffer() 'discarding buffer - vhodne
                    'zapis bytes
                    For b = 0 To 17
                        ' Each byte is written on its own, followed by a spin of 3 ms times Speed.
                        ' At speed 1 this is 3 ms per byte, or at least 54 ms per frame; at speed
                        ' 10 it is 30 ms per byte.
                        VXSerialPort.Write(reTxBin, b, 1)
                        If Debug_EN Then TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " >>> " & reTxBin(b).ToString & vbCrLf
                        TimeLimit = Stopwatch.Frequency * 0.000001 * 3000 * Speed 'v30 nula modem wrt win7 odpovida ~2000, ve Win8 ~2400
                        Watch.Restart()
                        While Watch.ElapsedTicks < TimeLimit
                        End While
                        Watch.Stop()
                    Next b

                    'Wait for data in buffer
                    TimeLimit3 = Stopwatch.Frequency * 0.001 * 1000
                    Watch.Restart()
                    While Not (Watch.ElapsedTicks >= TimeLimit3 Or VXSerialPort.BytesToRead > 0)
                    End While
                    Watch.Stop()

                    ' returned data count 
                    If VXSerialPort.BytesToRead <> 0 Then
                        ' Reads the available bytes until the first non-zero one, so leading zero
                        ' bytes are skipped. If all are zero, bChar stays 0 and the frame counts
                        ' as failed.
                        MaxCounts = VXSerialPort.BytesToRead
                        For k = 1 To MaxCounts
                            'cteni bytes alespon 1 byte
                            bChar = VXSerialPort.ReadByte()
                            If bChar > 0 Then Exit For
                        Next k
                        If Debug_EN Then TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " <<< " & bChar.ToString & vbCrLf

                        ' Only 80 is an acknowledgement. Both 70 and any other value fail the
                        ' frame.
                        If bChar = 80 Then 'ascii 80 = ok, ascii 70 = not ok
                            ByteResponse = True
                        ElseIf bChar = 70 Then
                            ByteResponse = False
                        Else
                            ByteResponse = False
                            'chyba je ze ziskany bit neni 80 nebo 70 // nemuzeme nastavit false pokud muze byt true
                        End If

                    Else '>>    nasledujici radek od here
                        ByteResponse = False
                    End If
                Catch ex As Exception
                    ' Any exception during write or read ends the upload at once, before the
                    ' failure check below.
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    Exit Sub
                End Try
                ' wait a moment before look for error byte, 11 by mel byt 16 v realu 11
                TimeLimit3 = Stopwatch.Frequency * 0.001 * (5 * UploadWordDelay)
                Watch.Restart()
                While Watch.ElapsedTicks < TimeLimit3
                End While
                Watch.Stop()
                If Not ByteResponse Then
                    ' The message shows the row index i. No later rows are sent.
                    MsgBox(RM.GetString("UploadError", culture) & "(" & i.ToString & ")")
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
            Next j
            ' Advances once per row, after both halves have been acknowledged.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next i
        ' Clears the progress bar and status only after all 48 rows are acknowledged.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()

    End Sub

End Class
