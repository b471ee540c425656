Option Strict Off
Option Explicit On

Imports System.Globalization

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    Private Sub Download4283Prox_Internal()
        Dim MasterCode() As Byte = New Byte(19) {}
        Dim strMasterCode As String
        Dim Errorfound As Boolean = False
        Dim MasterCodeFailed As Boolean
        Dim stri As String = ""
        Dim fullstr As String = ""
        Dim Accstr As String = ""
        Dim dataBytes() As Byte = New Byte(1) {}
        Dim value As Integer = 0
        Dim ListBytes As New List(Of Byte)
        Dim AddressString As String = ""

        strMasterCode = "i"


        fVXSerial.SetSerialPort("LocalReceive")
        ' A True result ends the method before any row is read, leaving the progress bar and
        ' status text untouched.
        MasterCodeFailed = CheckMasterCode(strMasterCode)
        If MasterCodeFailed Then
            Exit Sub
        End If
        ' The timer is stopped and the thread blocks for a second before the first row wait; the
        ' timer is re-armed for each row so every row gets its own countdown.
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 15
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        For Row = 0 To 14

            ' Twenty ticks of serialTimer form the per-row deadline; the time this takes depends
            ' on the timer's interval.
            fVXSerial.SerialTimeout = 20 ' serialTimer.Tick decrements it
            serialTimer.Enabled = True
            ' DoEvents lets serialTimer.Tick run on this UI thread so the countdown can reach
            ' zero; without it the loop would end only when 16 bytes arrive. When the count hits
            ' zero the tick handler also discards the input buffer, so a partial row is dropped
            ' before the check below.
            Do While ((fVXSerial.SerialTimeout > 0) And (VXSerialPort.BytesToRead < 16))
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False
            ' Fewer than 16 bytes here means the countdown expired; the download is abandoned, and
            ' records already written for earlier rows stay in the list.
            If (VXSerialPort.BytesToRead < 16) Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' Row divided by 0.15 equals Row / 15 * 100, so row 14 shows 93% and 100% is never
            ' shown before the label is cleared.
            ToolStripStatusLabel1.Text = " " + (Row / 0.15).ToString("F0", CultureInfo.InvariantCulture) + "%"

            ' Exactly one 16-byte row is taken from the port per iteration; any further bytes
            ' already buffered remain for the next row.
            ListBytes.Clear()
            For k As Integer = 0 To 15
                ' Get data from serial buffer
                ListBytes.Add(CType(VXSerialPort.ReadByte(), Byte))
            Next

            ' Appends the raw row to the debug box as decimal byte values after a timestamp, one
            ' text line per row.
            If Debug_EN Then
                TBDebug.Text = TBDebug.Text + Date.Now.ToString("hh:mm:ss fff") + " <<< " + ListBytes(0).ToString() + " "
                For p As Integer = 1 To 15
                    TBDebug.Text = TBDebug.Text + ListBytes(p).ToString() + " "
                Next
                TBDebug.Text = TBDebug.Text + vbCrLf
            End If

            ' Each 16-byte row holds four 4-byte records, with j selecting bytes 4j to 4j+3.
            Select Case Row
                Case 0 To 14
                    Dim idx As Integer
                    For j As Integer = 0 To 3
                        ' Record numbers are 1-based: row 2 and j 1 give 10, padded on the right
                        ' to "10  " and then followed by three spaces, so the number column is 7
                        ' characters wide for numbers of up to 4 digits.
                        idx = (Row * 4) + j + 1
                        stri = idx.ToString()
                        If (stri.Length < 4) Then
                            AddressString = stri + Space(4 - stri.Length)
                        Else
                            AddressString = stri
                        End If
                        AddressString = AddressString + Space(3)
                        ' A record of four 0xFF bytes counts as empty and yields 16 spaces in
                        ' place of the two number fields, keeping the line at the same width.
                        If (ListBytes(j * 4 + 0) = &HFF) And
                                (ListBytes(j * 4 + 1) = &HFF) And
                                (ListBytes(j * 4 + 2) = &HFF) And
                                (ListBytes(j * 4 + 3) = &HFF) Then
                            stri = Space(16)
                            AddressString = AddressString + stri
                        Else
                            ' Bytes 4j+2 (low) and 4j+3 (high) form a little-endian 16-bit number;
                            ' BitArray bits 8 to 15 are the bits of dataBytes(1), so the additions
                            ' rebuild high * 256 + low, from 0 to 65535. For bytes 0x39 and 0x30
                            ' the value is 48 * 256 + 57 = 12345.
                            dataBytes(1) = ListBytes((j * 4) + 3)
                            dataBytes(0) = ListBytes((j * 4) + 2)
                            Dim myBA2 As New System.Collections.BitArray(dataBytes)
                            value = dataBytes(0)
                            If myBA2(8) Then
                                value += 256
                            End If
                            If myBA2(9) Then
                                value += 512
                            End If
                            If myBA2(10) Then
                                value += 1024
                            End If
                            If myBA2(11) Then
                                value += 2048
                            End If
                            If myBA2(12) Then
                                value += 4096
                            End If
                            If myBA2(13) Then
                                value += 8192
                            End If
                            If myBA2(14) Then
                                value += 16384
                            End If
                            If myBA2(15) Then
                                value += 32768
                            End If
                            ' Zero is shown as a blank field rather than "0", and each field is
                            ' right-aligned in 8 characters, e.g. "   12345".
                            If value = 0 Then
                                stri = ""
                            Else
                                stri = value.ToString()
                            End If
                            If (stri.Length < 8) Then
                                stri = Space(8 - stri.Length) + stri
                            End If
                            AddressString = AddressString + stri

                            ' The second field comes from bytes 4j (low) and 4j+1 (high), so the
                            ' pair that comes first in the record is printed second; bytes 0x34
                            ' and 0x12 give 4660, printed as "    4660".
                            dataBytes(1) = ListBytes((j * 4) + 1)
                            dataBytes(0) = ListBytes((j * 4) + 0)
                            Dim myBA1 As New System.Collections.BitArray(dataBytes)
                            value = dataBytes(0)
                            If myBA1(8) Then
                                value += 256
                            End If
                            If myBA1(9) Then
                                value += 512
                            End If
                            If myBA1(10) Then
                                value += 1024
                            End If
                            If myBA1(11) Then
                                value += 2048
                            End If
                            If myBA1(12) Then
                                value += 4096
                            End If
                            If myBA1(13) Then
                                value += 8192
                            End If
                            If myBA1(14) Then
                                value += 16384
                            End If
                            If myBA1(15) Then
                                value += 32768
                            End If
                            If value = 0 Then
                                stri = ""
                            Else
                                stri = value.ToString()
                            End If
                            If (stri.Length < 8) Then
                                stri = Space(8 - stri.Length) + stri
                            End If
                            AddressString = AddressString + stri
                        End If

                        ' The trailing "1" brings the built prefix to 24 characters (7 + 16 + 1),
                        ' matching the 24 passed to GetSubStringToEnd when the rest of the
                        ' existing line is fetched.
                        AddressString = AddressString + "1"

                        ' If fetching the existing line's tail throws, 26 spaces are used instead,
                        ' so the rewritten line is 50 characters long.
                        Try
                            Accstr = fVXDatFiles.GetSubStringToEnd(Row * 4 + j + 5000, 24)
                        Catch ex As Exception
                            Accstr = Space(26)
                        End Try
                        fVXDatFiles.UpdateListLine(AddressString + Accstr, Row * 4 + j + 5000)

                    Next

                Case Else
            End Select


            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ' On success the same progress and status reset as on the error path clears the UI.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub


    Private Sub Download4283Prox()
        Dim MasterCode() As Byte = New Byte(19) {}
        Dim strMasterCode As String
        Dim Errorfound As Boolean = False
        Dim MasterCodeFailed As Boolean
        Dim stri As String = ""
        Dim fullstr As String = ""
        Dim Accstr As String = ""
        Dim dataBytes() As Byte = New Byte(1) {}
        Dim value As Integer = 0
        Dim ListBytes As New List(Of Byte)
        Dim AddressString As String = ""

        strMasterCode = "q"

        fVXSerial.SetSerialPort("LocalReceive")
        MasterCodeFailed = CheckMasterCode(strMasterCode)
        If MasterCodeFailed Then
            Exit Sub
        End If
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' One progress step per row, so the bar reaches its maximum of 256 after the settings row.
        ToolStripProgressBar1.Maximum = 256
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        For Row = 0 To 255

            fVXSerial.SerialTimeout = 20 ' serialTimer.Tick decrements it
            serialTimer.Enabled = True
            Do While ((fVXSerial.SerialTimeout > 0) And (VXSerialPort.BytesToRead < 16))
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False
            If (VXSerialPort.BytesToRead < 16) Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' Row / 2.55 equals Row / 255 * 100, so the last row, 255, shows 100%.
            ToolStripStatusLabel1.Text = " " + (Row / 2.55).ToString("F0", CultureInfo.InvariantCulture) + "%"

            ListBytes.Clear()
            For k As Integer = 0 To 15
                ' Get data from serial buffer
                ListBytes.Add(CType(VXSerialPort.ReadByte(), Byte))
            Next

            If Debug_EN Then
                TBDebug.Text = TBDebug.Text + Date.Now.ToString("hh:mm:ss fff") + " <<< " + ListBytes(0).ToString() + " "
                For p As Integer = 1 To 15
                    TBDebug.Text = TBDebug.Text + ListBytes(p).ToString() + " "
                Next
                TBDebug.Text = TBDebug.Text + vbCrLf
            End If

            ' Rows 250 to 254 fall to Case Else: their 16 bytes are still consumed from the port
            ' above, but nothing is stored.
            Select Case Row
                ' Row 249 ends at record 1000, the first four-digit number, which fills the
                ' 4-character column with no padding and keeps the prefix at 24 characters.
                Case 0 To 249
                    Dim idx As Integer
                    For j As Integer = 0 To 3
                        idx = (Row * 4) + j + 1
                        stri = idx.ToString()
                        If (stri.Length < 4) Then
                            AddressString = stri + Space(4 - stri.Length)
                        Else
                            AddressString = stri
                        End If
                        AddressString = AddressString + Space(3)
                        If (ListBytes(j * 4 + 0) = &HFF) And
                                (ListBytes(j * 4 + 1) = &HFF) And
                                (ListBytes(j * 4 + 2) = &HFF) And
                                (ListBytes(j * 4 + 3) = &HFF) Then
                            stri = Space(16)
                            AddressString = AddressString + stri
                        Else
                            dataBytes(1) = ListBytes((j * 4) + 3)
                            dataBytes(0) = ListBytes((j * 4) + 2)
                            Dim myBA2 As New System.Collections.BitArray(dataBytes)
                            value = dataBytes(0)
                            If myBA2(8) Then
                                value += 256
                            End If
                            If myBA2(9) Then
                                value += 512
                            End If
                            If myBA2(10) Then
                                value += 1024
                            End If
                            If myBA2(11) Then
                                value += 2048
                            End If
                            If myBA2(12) Then
                                value += 4096
                            End If
                            If myBA2(13) Then
                                value += 8192
                            End If
                            If myBA2(14) Then
                                value += 16384
                            End If
                            If myBA2(15) Then
                                value += 32768
                            End If
                            If value = 0 Then
                                stri = ""
                            Else
                                stri = value.ToString()
                            End If
                            If (stri.Length < 8) Then
                                stri = Space(8 - stri.Length) + stri
                            End If
                            AddressString = AddressString + stri

                            dataBytes(1) = ListBytes((j * 4) + 1)
                            dataBytes(0) = ListBytes((j * 4) + 0)
                            Dim myBA1 As New System.Collections.BitArray(dataBytes)
                            value = dataBytes(0)
                            If myBA1(8) Then
                                value += 256
                            End If
                            If myBA1(9) Then
                                value += 512
                            End If
                            If myBA1(10) Then
                                value += 1024
                            End If
                            If myBA1(11) Then
                                value += 2048
                            End If
                            If myBA1(12) Then
                                value += 4096
                            End If
                            If myBA1(13) Then
                                value += 8192
                            End If
                            If myBA1(14) Then
                                value += 16384
                            End If
                            If myBA1(15) Then
                                value += 32768
                            End If
                            If value = 0 Then
                                stri = ""
                            Else
                                stri = value.ToString()
                            End If
                            If (stri.Length < 8) Then
                                stri = Space(8 - stri.Length) + stri
                            End If
                            AddressString = AddressString + stri
                        End If

                        AddressString = AddressString + "1"

                        Try
                            Accstr = fVXDatFiles.GetSubStringToEnd(Row * 4 + j + 5000, 24)
                        Catch ex As Exception
                            Accstr = Space(26)
                        End Try
                        fVXDatFiles.UpdateListLine(AddressString + Accstr, Row * 4 + j + 5000)

                    Next

                Case 255
                    stri = ListBytes(0).ToString()
                    If stri = "1" Then
                        fVXDatFiles.UpdateListLine("1", 1044)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1044)
                    End If
                    stri = ListBytes(1).ToString()
                    If stri = "1" Then
                        fVXDatFiles.UpdateListLine("1", 1041)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1041)
                    End If


                    If ListBytes(2) = 0 Then
                        fVXDatFiles.UpdateListLine("1", 1042)
                    Else
                        If ListBytes(2) = 2 Then
                            fVXDatFiles.UpdateListLine("2", 1042)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1042)
                        End If
                    End If

                Case Else
            End Select


            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub

    Private Sub Download4384Prox()
        Dim MasterCode() As Byte = New Byte(19) {}
        Dim strMasterCode As String
        Dim Errorfound As Boolean = False
        Dim MasterCodeFailed As Boolean
        Dim stri As String = ""
        Dim fullstr As String = ""
        Dim Accstr As String = ""
        Dim dataBytes() As Byte = New Byte(1) {}
        Dim value As Integer = 0
        Dim ListBytes As New List(Of Byte)
        Dim AddressString As String = ""

        strMasterCode = "q"

        fVXSerial.SetSerialPort("LocalReceive")
        MasterCodeFailed = CheckMasterCode(strMasterCode)
        If MasterCodeFailed Then
            Exit Sub
        End If
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 256
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        For Row = 0 To 255

            fVXSerial.SerialTimeout = 20 ' serialTimer.Tick decrements it
            serialTimer.Enabled = True
            Do While ((fVXSerial.SerialTimeout > 0) And (VXSerialPort.BytesToRead < 16))
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False
            If (VXSerialPort.BytesToRead < 16) Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ToolStripStatusLabel1.Text = " " + (Row / 2.55).ToString("F0", CultureInfo.InvariantCulture) + "%"

            ListBytes.Clear()
            For k As Integer = 0 To 15
                ' Get data from serial buffer
                ListBytes.Add(CType(VXSerialPort.ReadByte(), Byte))
            Next

            If Debug_EN Then
                TBDebug.Text = TBDebug.Text + Date.Now.ToString("hh:mm:ss fff") + " <<< " + ListBytes(0).ToString() + " "
                For p As Integer = 1 To 15
                    TBDebug.Text = TBDebug.Text + ListBytes(p).ToString() + " "
                Next
                TBDebug.Text = TBDebug.Text + vbCrLf
            End If

            Select Case Row
                Case 0 To 249
                    Dim idx As Integer
                    For j As Integer = 0 To 3
                        idx = (Row * 4) + j + 1
                        stri = idx.ToString()
                        If (stri.Length < 4) Then
                            AddressString = stri + Space(4 - stri.Length)
                        Else
                            AddressString = stri
                        End If
                        AddressString = AddressString + Space(3)
                        If (ListBytes(j * 4 + 0) = &HFF) And
                                (ListBytes(j * 4 + 1) = &HFF) And
                                (ListBytes(j * 4 + 2) = &HFF) And
                                (ListBytes(j * 4 + 3) = &HFF) Then
                            stri = Space(16)
                            AddressString = AddressString + stri
                        Else
                            dataBytes(1) = ListBytes((j * 4) + 3)
                            dataBytes(0) = ListBytes((j * 4) + 2)
                            Dim myBA2 As New System.Collections.BitArray(dataBytes)
                            value = dataBytes(0)
                            If myBA2(8) Then
                                value += 256
                            End If
                            If myBA2(9) Then
                                value += 512
                            End If
                            If myBA2(10) Then
                                value += 1024
                            End If
                            If myBA2(11) Then
                                value += 2048
                            End If
                            If myBA2(12) Then
                                value += 4096
                            End If
                            If myBA2(13) Then
                                value += 8192
                            End If
                            If myBA2(14) Then
                                value += 16384
                            End If
                            If myBA2(15) Then
                                value += 32768
                            End If
                            If value = 0 Then
                                stri = ""
                            Else
                                stri = value.ToString()
                            End If
                            If (stri.Length < 8) Then
                                stri = Space(8 - stri.Length) + stri
                            End If
                            AddressString = AddressString + stri

                            dataBytes(1) = ListBytes((j * 4) + 1)
                            dataBytes(0) = ListBytes((j * 4) + 0)
                            Dim myBA1 As New System.Collections.BitArray(dataBytes)
                            value = dataBytes(0)
                            If myBA1(8) Then
                                value += 256
                            End If
                            If myBA1(9) Then
                                value += 512
                            End If
                            If myBA1(10) Then
                                value += 1024
                            End If
                            If myBA1(11) Then
                                value += 2048
                            End If
                            If myBA1(12) Then
                                value += 4096
                            End If
                            If myBA1(13) Then
                                value += 8192
                            End If
                            If myBA1(14) Then
                                value += 16384
                            End If
                            If myBA1(15) Then
                                value += 32768
                            End If
                            If value = 0 Then
                                stri = ""
                            Else
                                stri = value.ToString()
                            End If
                            If (stri.Length < 8) Then
                                stri = Space(8 - stri.Length) + stri
                            End If
                            AddressString = AddressString + stri
                        End If

                        AddressString = AddressString + "1"

                        Try
                            Accstr = fVXDatFiles.GetSubStringToEnd(Row * 4 + j + 5000, 24)
                        Catch ex As Exception
                            Accstr = Space(26)
                        End Try
                        fVXDatFiles.UpdateListLine(AddressString + Accstr, Row * 4 + j + 5000)

                    Next

                ' Uses the same byte-2 mapping as Download4283Prox; bytes 0 and 1 of this row are
                ' not read.
                Case 255
                    If ListBytes(2) = 0 Then
                        fVXDatFiles.UpdateListLine("1", 1042)
                    Else
                        If ListBytes(2) = 2 Then
                            fVXDatFiles.UpdateListLine("2", 1042)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1042)
                        End If
                    End If

                Case Else
            End Select


            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub

    ''' <summary>
    ''' Unpacks one 16-byte block from tempBytes into 128 entries of TempPixels at block number
    ''' index minus 3973, so indexes 3973 to 4036 fill 64 blocks and 8192 pixels. tempBytes is
    ''' cleared for the caller's next block, and the call with index 4036 rebuilds the whole image
    ''' into Logo1Pixels and writes it out, so earlier blocks must already be stored for the image
    ''' to be complete.
    ''' </summary>
    Private Sub Download4212Logo(ByRef index As Integer, ByRef tempBytes As List(Of Byte), ByRef TempPixels() As Boolean)

        Dim str1 As String = ""
        Dim str2 As String = ""
        Dim dataBytes() As Byte = New Byte(1) {}
        Dim aByte As Integer = 0
        Dim currentPosLogo1 As Integer = 0
        ' The block size is fixed at 16, so tempBytes must hold at least 16 entries when this is
        ' called.
        For k As Integer = 0 To 15

            ' The subtraction chain writes the byte as 8 binary digits, most significant first:
            ' 0x81 becomes "10000001".
            aByte = tempBytes(k)
            str1 = ""
            If (aByte >= 128) Then
                str1 = str1 + "1"
                aByte = aByte - 128
            Else
                str1 = str1 + "0"
            End If
            If (aByte >= 64) Then
                str1 = str1 + "1"
                aByte = aByte - 64
            Else
                str1 = str1 + "0"
            End If
            If (aByte >= 32) Then
                str1 = str1 + "1"
                aByte = aByte - 32
            Else
                str1 = str1 + "0"
            End If
            If (aByte >= 16) Then
                str1 = str1 + "1"
                aByte = aByte - 16
            Else
                str1 = str1 + "0"
            End If
            If (aByte >= 8) Then
                str1 = str1 + "1"
                aByte = aByte - 8
            Else
                str1 = str1 + "0"
            End If
            If (aByte >= 4) Then
                str1 = str1 + "1"
                aByte = aByte - 4
            Else
                str1 = str1 + "0"
            End If
            If (aByte >= 2) Then
                str1 = str1 + "1"
                aByte = aByte - 2
            Else
                str1 = str1 + "0"
            End If
            If (aByte = 1) Then
                str1 = str1 + "1"
            Else
                str1 = str1 + "0"
            End If
            For j As Integer = 0 To 7
                If (Mid(str1, j + 1, 1) = "1") Then
                    ' Digit j of byte k lands at block offset k * 8 + j; index 3974, k 2, j 0
                    ' gives 128 + 16 = 144.
                    TempPixels(((index - 3973) * 128) + (k * 8) + j) = True
                Else
                    TempPixels(((index - 3973) * 128) + (k * 8) + j) = False
                End If
            Next
        Next

        ' tempBytes is passed ByRef, so clearing it empties the caller's list ready for the next
        ' block.
        tempBytes.Clear()
        ' The data forms 8 pages of 128 bytes, each byte a vertical strip of 8 pixels with its
        ' least significant bit on top; the loops transpose this into row-major Logo1Pixels of 128
        ' pixels per row.
        If index = 4036 Then
            For x As Integer = 1 To 8
                For i As Integer = 0 To (128 * 1) - 1
                    ' For page 0, i = 5 reads TempPixels(47), the lowest bit of byte 5, and writes
                    ' pixel 5 of row 0; each later loop reads one bit higher for the next row,
                    ' ending with the top bit for row 7.
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i + 1) * 8) - 1)
                Next
                For i As Integer = (128 * 1) To ((128 * 2) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 127) * 8) - 2)
                Next
                For i As Integer = (128 * 2) To ((128 * 3) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 255) * 8) - 3)
                Next
                For i As Integer = (128 * 3) To ((128 * 4) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 383) * 8) - 4)
                Next
                For i As Integer = (128 * 4) To ((128 * 5) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 511) * 8) - 5)
                Next
                For i As Integer = (128 * 5) To ((128 * 6) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 639) * 8) - 6)
                Next
                For i As Integer = (128 * 6) To ((128 * 7) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 767) * 8) - 7)
                Next
                For i As Integer = (128 * 7) To ((128 * 8) - 1)
                    Logo1Pixels((8 * currentPosLogo1) + i) = TempPixels(((currentPosLogo1 + i - 895) * 8) - 8)
                Next
                ' Advancing by 128 bytes moves to the next page; 8 * 128 = 1024 pixels are eight
                ' bitmap rows, so page 1 starts at pixel 1024, row 8.
                currentPosLogo1 = currentPosLogo1 + 128
            Next
            For y As Integer = 0 To 63
                str2 = ""
                For x As Integer = 0 To 127
                    If Logo1Pixels((y * 128) + x) = True Then
                        str1 = "1"
                    Else
                        str1 = "0"
                    End If
                    str2 = str2 + str1
                Next
                fVXDatFiles.UpdateListLine(str2, y + 1099)
            Next
        End If
    End Sub


    ''' <summary>
    ''' Sends Buffer with fVXSerial.SendByte and waits for an acknowledgement, resending after a
    ''' 5-second pause for up to 5 attempts. The loop runs only while either flag is False, so
    ''' callers must pass them in as False; their final values report the outcome. If opening the
    ''' port fails, the method returns without sending and the flags stay as passed.
    ''' </summary>
    Private Sub SendByte(ByRef Sendack As Boolean, ByRef ReceivedAck As Boolean, ByRef Buffer() As Byte)
        Dim nTries As Integer = 0
        Dim FirstTime As Boolean = True
        Try
            ' DiscardInBuffer throws when the port is not open, which is taken as the cue to open
            ' it; clearing input first means WaitForAckBack sees only bytes that arrive after this
            ' send.
            VXSerialPort.DiscardInBuffer()
        Catch ee As Exception
            Try
                VXSerialPort.Open()
                VXSerialPort.DiscardInBuffer()
            Catch e1 As Exception
                Exit Sub
            End Try
        End Try

        Do While (((Sendack = False) Or (ReceivedAck = False)) And (nTries < 5))
            If FirstTime Then
                Sendack = fVXSerial.SendByte(Buffer)
                FirstTime = False
            End If
            ReceivedAck = fVXSerial.WaitForAckBack(Buffer)
            If ReceivedAck Then
                ' Setting nTries to 5 ends the loop even if SendByte reported failure, because the
                ' count test then fails; a 20 ms pause follows a success.
                nTries = 5	   'success
                Threading.Thread.Sleep(20)
            Else
                'Error
                nTries = nTries + 1
                ' After a missing acknowledgement, FirstTime makes the next pass resend; five
                ' failures add up to about 25 seconds of sleeping.
                Threading.Thread.Sleep(5000)
                FirstTime = True
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Same retry pattern using fVXSerial.SendString with at most 3 attempts; an exception from
    ''' DiscardInBuffer is swallowed and sending is attempted anyway, without opening the port.
    ''' </summary>
    Private Sub SendTries(ByRef Sendack As Boolean, ByRef ReceivedAck As Boolean, ByRef Buffer() As Byte)
        Dim nTries As Integer = 0
        Dim FirstTime As Boolean = True
        Try
            VXSerialPort.DiscardInBuffer()
        Catch ee As Exception

        End Try

        Do While (((Sendack = False) Or (ReceivedAck = False)) And (nTries < 3))
            If FirstTime Then
                Sendack = fVXSerial.SendString(Buffer)
                FirstTime = False
            End If
            ReceivedAck = fVXSerial.WaitForAckBack(Buffer)
            If ReceivedAck Then
                ' 5 is above the limit of 3, so this ends the loop on success.
                nTries = 5	   'success
                Threading.Thread.Sleep(20)
            Else
                'Error
                nTries = nTries + 1
                Threading.Thread.Sleep(5000)
                FirstTime = True
            End If
        Loop
    End Sub


    ''' <summary>
    ''' A single send-and-wait with no retry; FirstTime is True at the check, so the buffer is sent
    ''' on every call. An exception from DiscardInBuffer reaches the caller, and only a 3 ms pause
    ''' follows a success.
    ''' </summary>
    Private Sub SendTry(ByRef Sendack As Boolean, ByRef ReceivedAck As Boolean, ByRef Buffer() As Byte)
        Dim FirstTime As Boolean = True

        VXSerialPort.DiscardInBuffer()
        If FirstTime Then
            Sendack = fVXSerial.SendString(Buffer)
            FirstTime = False
        End If
        ReceivedAck = fVXSerial.WaitForAckBack(Buffer)
        If ReceivedAck Then
            Threading.Thread.Sleep(3)
        End If
    End Sub

    ''' <summary>
    ''' Counts fVXSerial.SerialTimeout down once per tick while a download loop waits. On reaching
    ''' zero it discards the port's input and calls fVXSerial.ClearSerialRec, so the waiting loop
    ''' sees fewer than 16 bytes and reports an error; a tick that finds the count already at zero
    ''' stops the timer.
    ''' </summary>
    Private Sub serialTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles serialTimer.Tick
        If fVXSerial.SerialTimeout > 0 Then
            fVXSerial.SerialTimeout = fVXSerial.SerialTimeout - 1
            If fVXSerial.SerialTimeout = 0 Then
                Try
                    ' Errors from DiscardInBuffer, such as on a closed port, are ignored so that
                    ' ClearSerialRec still runs.
                    VXSerialPort.DiscardInBuffer()
                Catch ex As Exception
                End Try
                fVXSerial.ClearSerialRec()
            End If
        Else
            serialTimer.Enabled = False
        End If
    End Sub
End Class
