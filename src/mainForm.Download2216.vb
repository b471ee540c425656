Imports HIDLibrary
Imports System.Globalization
Imports System.Threading
Imports System.Resources

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form



    Private Sub Download2216()
        Dim rs As Byte()
        Dim index As Integer
        Dim bits As BitArray
        Dim PC As Integer
        Dim line As Integer
        Dim checkResult As Boolean
        Dim result As Boolean
        Dim newWait As Double
        Dim timer As Stopwatch
        Dim value As Byte()
        Dim checksum As Byte
        Dim flags2(1) As Byte
        Dim location As List(Of Byte)
        Dim floorflag1 As String = ""
        Dim floorflag2 As String = ""
        Dim binary As String = ""
        result = False
        Dim address As Integer = &H10
        rs = New Byte(0 To 19) {}
        location = New List(Of Byte)
        index = 0
        timer = New Stopwatch
        flags2 = New Byte(0 To 1) {}
        line = 0
        value = New Byte(0 To 3) {}
        ' The loop adds one step per position for 499 steps, and the label derives its percentage
        ' from the position alone, not from this bar.
        ToolStripProgressBar1.Maximum = 500

        fVXSerial.InfoStatus = RM.GetString("DownloadingLift", culture)
        UpdateView()

        'clear Receive buffer
        fVXSerial.SetSerialPort("LocalReceive")
        ' DiscardInBuffer throws if the port is not open; the catch marks the connection offline
        ' and asks the user to go online before anything is sent.
        Try
            VXSerialPort.DiscardInBuffer()
        Catch ex As Exception
            fVXSerial.OnlineStatus = False
            UpdateView()
            MessageBox.Show(RM.GetString("GoOnline", culture))
            Exit Sub
        End Try
        Dim number As Integer
        For position As Integer = 1 To 499
            ToolStripProgressBar1.Value += 1
            ' Position divided by 5 rounded to whole percent, e.g. position 123 gives 24.6, shown
            ' as " 25%", and position 499 gives 99.8, shown as " 100%".
            ToolStripStatusLabel1.Text = " " & (position / 5.0).ToString("F0", CultureInfo.InvariantCulture) & "%"
            StatusStrip1.Refresh()

            'Create command to download memory location
            rs(0) = &H6C '"l"
            ' Only the first two bytes of the returned list are used, as request bytes 1 and 2.
            location = fVXSerial.CalcMemLocation(position, address)
            rs(1) = location(0)
            rs(2) = location(1)

            ' Filler bytes keep the frame at a fixed 20 bytes so the checksum always lands in byte
            ' 19.
            For byteIndex As Integer = 3 To 18
                rs(byteIndex) = &HFE
            Next
            checksum = fVXSerial.CalcChecksum(rs)
            rs(19) = checksum
            'send command
            PC = 2
            ' PC = 2 allows two attempts, and every failed attempt sleeps 2 seconds, including the
            ' last, so a dead link costs about 4 seconds before the UnableToDownload message. The
            ' inner PC > 0 test always holds inside this loop.
            Do While PC > 0
                result = fVXSerial.SendString(rs)
                If Not (result) Then
                    If PC > 0 Then
                        Thread.Sleep(2000)
                        PC -= 1
                    End If
                Else
                    PC = 0
                End If
            Loop
            If result Then
                'capture response
                fVXSerial.ClearSerialRec()
                result = False
                ' Frequency is ticks per second, so Frequency * 0.001 is ticks per millisecond and
                ' * 3000 is a 3-second limit, e.g. 30,000,000 ticks at a 10 MHz frequency.
                newWait = (Stopwatch.Frequency * 0.001) * 3000
                timer.Restart()
                ' The loop polls without sleeping until 20 bytes are buffered or the time limit
                ' passes, so it keeps a thread busy for up to 3 seconds per position.
                Do While (fVXSerial.ReceivedBytes.Count < 20) And (timer.ElapsedTicks < newWait)
                    If VXSerialPort.BytesToRead > 0 Then
                        result = fVXSerial.AddSerialRec(CByte(VXSerialPort.ReadByte))
                    End If
                Loop
                timer.Stop()
                ' A reply shorter than 20 bytes ends the whole download, not just this position.
                If fVXSerial.ReceivedBytes.Count < 20 Then 'no response
                    MsgBox(RM.GetString("DownloadError1", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
                'check checksum in response
                checkResult = fVXSerial.CheckChecksum
                If Not checkResult Then
                    MsgBox(RM.GetString("DownloadError1", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
                ' Each position maps to a consecutive pair of lines; reply bytes 1 to 6 feed the
                ' first line and bytes 9 to 14 the same fields of the second.
                floorflag1 = fVXDatFiles(line)
                floorflag2 = fVXDatFiles(line + 1)
                ' BitArray takes bit 0 from the least significant bit of flags2(0), so the string
                ' is byte 1 LSB first, then byte 2 LSB first, e.g. byte 1 = &H01 and byte 2 = &H80
                ' give "1000000000000001".
                flags2(1) = CByte(fVXSerial.GetSerialRec(2)) 'flag byte 2 before flag byte 1, LSB before MSB
                flags2(0) = CByte(fVXSerial.GetSerialRec(1))
                bits = New BitArray(flags2)
                binary = ""
                ' The Mid statement that follows overwrites from column 41 (1-based) for at most
                ' the 16 flag characters and never lengthens the line, so a line shorter than 56
                ' characters receives only the flags that fit.
                For bit As Integer = 0 To 15
                    If bits.Item(bit) Then binary &= "1" Else binary &= "0"
                Next bit
                'insert bits into line1
                Mid(floorflag1, 41, floorflag1.Length) = binary

                ' Same flag layout as the first line, taken from reply bytes 9 and 10.
                flags2(1) = CByte(fVXSerial.GetSerialRec(10)) 'Flag Byte 2 before flag byte 1, LSB before MSB
                flags2(0) = CByte(fVXSerial.GetSerialRec(9))
                bits = New BitArray(flags2)
                binary = ""
                For bit As Integer = 0 To 15
                    If bits.Item(bit) Then binary &= "1" Else binary &= "0"
                Next bit
                'insert bits into floorflag2
                Mid(floorflag2, 41, floorflag2.Length) = binary

                ' With byte 4 in the low slot, BitConverter.ToInt32 on a little-endian machine
                ' gives byte 3 * 256 + byte 4, e.g. &H01 and &H2C give 300.
                value(0) = CByte(fVXSerial.GetSerialRec(4)) 'byte 4 before byte 3, LSB before MSB
                value(1) = CByte(fVXSerial.GetSerialRec(3))
                value(2) = &H0
                value(3) = &H0
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                ' Short numbers are padded on the right to fill columns 10 to 12, e.g. 7 becomes
                ' "7  "; values of four or more digits keep only their first three characters
                ' because Mid writes at most three.
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag1, 10, 3) = binary

                ' Same big-endian pair for the second line, from reply bytes 11 and 12.
                value(0) = CByte(fVXSerial.GetSerialRec(12))
                value(1) = CByte(fVXSerial.GetSerialRec(11))
                value(2) = &H0
                value(3) = &H0
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag2, 10, 3) = binary

                ' Single byte 5, 0 to 255, into columns 13 and 14; a three-digit value keeps only
                ' its first two characters.
                number = fVXSerial.GetSerialRec(5)
                binary = number.ToString
                If binary.Length < 2 Then binary &= Space(2 - binary.Length)
                Mid(floorflag1, 13, 2) = binary

                number = fVXSerial.GetSerialRec(13)
                binary = number.ToString
                If binary.Length < 2 Then binary &= Space(2 - binary.Length)
                Mid(floorflag2, 13, 2) = binary

                ' Single byte 6 into columns 37 to 39, padded on the right to three characters.
                number = fVXSerial.GetSerialRec(6)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag1, 37, 3) = binary

                number = fVXSerial.GetSerialRec(14)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag2, 37, 3) = binary

                ' Both modified lines go back to the same indexes they were read from before the
                ' pair index advances.
                fVXDatFiles.UpdateListLine(floorflag1, line)
                fVXDatFiles.UpdateListLine(floorflag2, line + 1)
                line += 2
            Else
                ' Reached only when both send attempts failed.
                MsgBox(RM.GetString("UnableToDownload", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
        Next position
        ' Normal completion clears the same display state as the error exits.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        Exit Sub
    End Sub


    Private Sub Download2216R1()
        Dim rs As Byte()
        Dim index As Integer
        Dim bits As BitArray
        Dim PC As Integer
        Dim line As Integer
        Dim checkResult As Boolean
        Dim result As Boolean
        Dim newWait As Double
        Dim timer As Stopwatch
        Dim value As Byte()
        Dim checksum As Byte
        Dim flags2(1) As Byte
        Dim location As List(Of Byte)
        Dim floorflag1 As String = ""
        Dim floorflag2 As String = ""
        Dim binary As String = ""
        result = False
        Dim address As Integer = &H10
        rs = New Byte(0 To 19) {}
        location = New List(Of Byte)
        index = 0
        timer = New Stopwatch
        flags2 = New Byte(0 To 1) {}
        line = 0
        value = New Byte(0 To 3) {}
        ' One extra step compared with Download2216 for the position 0 request.
        ToolStripProgressBar1.Maximum = 501

        fVXSerial.InfoStatus = RM.GetString("DownloadingLift", culture)
        UpdateView()

        'clear Receive buffer
        fVXSerial.SetSerialPort("LocalReceive")
        Try
            VXSerialPort.DiscardInBuffer()
        Catch ex As Exception
            fVXSerial.OnlineStatus = False
            UpdateView()
            MessageBox.Show(RM.GetString("GoOnline", culture))
            Exit Sub
        End Try

        Dim number As Integer
        'insert 1049-1056
        For position As Integer = 0 To 0
            ToolStripProgressBar1.Value += 1
            ' Dividing by 5.01 spreads the percentage over 500 requests, e.g. position 499 gives
            ' 99.6, shown as " 100%"; position 0 shows " 0%".
            ToolStripStatusLabel1.Text = " " & (position / 5.01).ToString("F0", CultureInfo.InvariantCulture) & "%"
            StatusStrip1.Refresh()

            'Create command to download memory location
            rs(0) = &H6C '"l"
            ' Position 0 selects the first location relative to the same &H10 base the floor loop
            ' uses.
            location = fVXSerial.CalcMemLocation(position, address)
            rs(1) = location(0)
            rs(2) = location(1)

            For byteIndex As Integer = 3 To 18
                rs(byteIndex) = &HFE
            Next
            checksum = fVXSerial.CalcChecksum(rs)
            rs(19) = checksum
            'send command
            PC = 2
            Do While PC > 0
                result = fVXSerial.SendString(rs)
                If Not (result) Then
                    If PC > 0 Then
                        Thread.Sleep(2000)
                        PC -= 1
                    End If
                Else
                    PC = 0
                End If
            Loop
            If result Then
                'capture response
                fVXSerial.ClearSerialRec()
                result = False
                newWait = (Stopwatch.Frequency * 0.001) * 3000
                timer.Restart()
                Do While (fVXSerial.ReceivedBytes.Count < 20) And (timer.ElapsedTicks < newWait)
                    If VXSerialPort.BytesToRead > 0 Then
                        result = fVXSerial.AddSerialRec(CByte(VXSerialPort.ReadByte))
                    End If
                Loop
                timer.Stop()
                If fVXSerial.ReceivedBytes.Count < 20 Then 'no response
                    MsgBox(RM.GetString("DownloadError1", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
                'check checksum in response
                checkResult = fVXSerial.CheckChecksum
                If Not checkResult Then
                    MsgBox(RM.GetString("DownloadError1", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If

                ' Unlike the floor fields, these pairs are low byte first, so bytes 1 = &HE8 and 2
                ' = &H03 give 1000; a pair of two zero bytes is stored as 5 instead of 0.
                value(0) = CByte(fVXSerial.GetSerialRec(1))
                value(1) = CByte(fVXSerial.GetSerialRec(2))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1049)
                value(0) = CByte(fVXSerial.GetSerialRec(3))
                value(1) = CByte(fVXSerial.GetSerialRec(4))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1050)
                value(0) = CByte(fVXSerial.GetSerialRec(5))
                value(1) = CByte(fVXSerial.GetSerialRec(6))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1051)
                value(0) = CByte(fVXSerial.GetSerialRec(7))
                value(1) = CByte(fVXSerial.GetSerialRec(8))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1052)
                value(0) = CByte(fVXSerial.GetSerialRec(9))
                value(1) = CByte(fVXSerial.GetSerialRec(10))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1053)
                value(0) = CByte(fVXSerial.GetSerialRec(11))
                value(1) = CByte(fVXSerial.GetSerialRec(12))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1054)
                value(0) = CByte(fVXSerial.GetSerialRec(13))
                value(1) = CByte(fVXSerial.GetSerialRec(14))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1055)
                value(0) = CByte(fVXSerial.GetSerialRec(15))
                value(1) = CByte(fVXSerial.GetSerialRec(16))
                value(2) = &H0
                value(3) = &H0
                If (value(1) = 0) And (value(0) = 0) Then value(0) = 5
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                fVXDatFiles.UpdateListLine(binary, 1056)

            Else
                ' A failed send here stops the download before any floor line is touched.
                MsgBox(RM.GetString("UnableToDownload", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
        Next position

        'download floor data
        For position As Integer = 1 To 499
            ' The line index is still 0 here because the position 0 block does not change it.
            ToolStripProgressBar1.Value += 1
            ToolStripStatusLabel1.Text = " " & (position / 5.01).ToString("F0", CultureInfo.InvariantCulture) & "%"
            StatusStrip1.Refresh()

            'Create command to download memory location
            rs(0) = &H6C '"l"
            location = fVXSerial.CalcMemLocation(position, address)
            rs(1) = location(0)
            rs(2) = location(1)

            For byteIndex As Integer = 3 To 18
                rs(byteIndex) = &HFE
            Next
            checksum = fVXSerial.CalcChecksum(rs)
            rs(19) = checksum
            'send command
            PC = 2
            Do While PC > 0
                result = fVXSerial.SendString(rs)
                If Not (result) Then
                    If PC > 0 Then
                        Thread.Sleep(2000)
                        PC -= 1
                    End If
                Else
                    PC = 0
                End If
            Loop
            If result Then
                'capture response
                fVXSerial.ClearSerialRec()
                result = False
                newWait = (Stopwatch.Frequency * 0.001) * 3000
                timer.Restart()
                ' Same 3-second polling wait as for position 0, restarted for every position.
                Do While (fVXSerial.ReceivedBytes.Count < 20) And (timer.ElapsedTicks < newWait)
                    If VXSerialPort.BytesToRead > 0 Then
                        result = fVXSerial.AddSerialRec(CByte(VXSerialPort.ReadByte))
                    End If
                Loop
                timer.Stop()
                If fVXSerial.ReceivedBytes.Count < 20 Then 'no response
                    MsgBox(RM.GetString("DownloadError1", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
                'check checksum in response
                checkResult = fVXSerial.CheckChecksum
                If Not checkResult Then
                    MsgBox(RM.GetString("DownloadError1", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
                floorflag1 = fVXDatFiles(line)
                floorflag2 = fVXDatFiles(line + 1)
                ' Flag bytes are ordered as in Download2216, producing the same 16-character bit
                ' string at column 41.
                flags2(1) = CByte(fVXSerial.GetSerialRec(2)) 'flag byte 2 before flag byte 1
                flags2(0) = CByte(fVXSerial.GetSerialRec(1))
                bits = New BitArray(flags2)
                binary = ""
                For bit As Integer = 0 To 15
                    If bits.Item(bit) Then binary &= "1" Else binary &= "0"
                Next bit
                'insert bits into line1
                Mid(floorflag1, 41, floorflag1.Length) = binary

                flags2(1) = CByte(fVXSerial.GetSerialRec(10)) 'flag byte 2 before flag byte 1
                flags2(0) = CByte(fVXSerial.GetSerialRec(9))
                bits = New BitArray(flags2)
                binary = ""
                For bit As Integer = 0 To 15
                    If bits.Item(bit) Then binary &= "1" Else binary &= "0"
                Next bit
                'insert bits into floorflag2
                Mid(floorflag2, 41, floorflag2.Length) = binary

                ' Same high-byte-first decoding into columns 10 to 12 as the other routine.
                value(0) = CByte(fVXSerial.GetSerialRec(4)) 'byte 4 before byte 3
                value(1) = CByte(fVXSerial.GetSerialRec(3))
                value(2) = &H0
                value(3) = &H0
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag1, 10, 3) = binary

                value(0) = CByte(fVXSerial.GetSerialRec(12))
                value(1) = CByte(fVXSerial.GetSerialRec(11))
                value(2) = &H0
                value(3) = &H0
                number = BitConverter.ToInt32(value, 0)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag2, 10, 3) = binary

                ' Byte 5 goes to columns 13 and 14 and byte 13 to the same columns of the second
                ' line.
                number = fVXSerial.GetSerialRec(5)
                binary = number.ToString
                If binary.Length < 2 Then binary &= Space(2 - binary.Length)
                Mid(floorflag1, 13, 2) = binary

                number = fVXSerial.GetSerialRec(13)
                binary = number.ToString
                If binary.Length < 2 Then binary &= Space(2 - binary.Length)
                Mid(floorflag2, 13, 2) = binary

                ' Byte 6 and byte 14 fill columns 37 to 39 of their lines.
                number = fVXSerial.GetSerialRec(6)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag1, 37, 3) = binary

                number = fVXSerial.GetSerialRec(14)
                binary = number.ToString
                If binary.Length < 3 Then binary &= Space(3 - binary.Length)
                Mid(floorflag2, 37, 3) = binary

                fVXDatFiles.UpdateListLine(floorflag1, line)
                fVXDatFiles.UpdateListLine(floorflag2, line + 1)
                line += 2
            Else
                MsgBox(RM.GetString("UnableToDownload", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
        Next position

        'values 1049-1056 already retrieved

        ToolStripProgressBar1.Value = 0
        ' Display state is cleared on success exactly as on the error exits.
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        Exit Sub
    End Sub

End Class
