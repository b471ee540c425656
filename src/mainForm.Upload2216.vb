' Uploads lift data held in fVXDatFiles over the serial link as a series of 20-byte 'L' packets,
' one per memory slot. Each packet holds a command byte, a two-byte address from
' fVXSerial.CalcMemLocation, sixteen payload bytes and a checksum from fVXSerial.CalcChecksum.
' Each packet is handed to SendTries, whose ACK and cnt results decide whether the upload goes on.
' Upload2216 sends only floor records, two text records per packet; Upload2216R1 first sends one
' packet of eight numeric settings at slot 0 and then the same floor packets. The progress bar and
' status label follow the packet count and are cleared, along with UpdateView, whether the upload
' finishes or stops on an unconfirmed packet.
Imports System.Globalization

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region " Global variables "

#End Region

#Region " Controls "

#End Region

#Region " Upload lift file to AVR2313 "

    ''' <summary>
    ''' Sends slots 1 to 499, each carrying two consecutive floor records, so fVXDatFiles needs
    ''' entries 0 to 997; the first packet SendTries does not confirm ends the upload with a
    ''' message.
    ''' </summary>
    Private Sub Upload2216()

        ' Buffer is one packet (indices 0 to 19) reused for every slot; bytes 0 to 18 are all
        ' rewritten on each pass before the checksum is taken, so no field from the previous
        ' packet survives into the next.
        Dim Buffer(), ByteNum() As Byte
        ' Counter is the fVXDatFiles index of the first record in the current packet; it grows by
        ' 2 per confirmed packet and is the number shown in the failure message.
        Dim Counter As Integer
        Dim ACK As Boolean = False
        Dim i As Integer
        Dim cnt As Boolean = False
        Dim CheckSum As Byte
        Dim MemLocation As List(Of Byte)
        Dim EncodeValue As Integer
        Dim FloorTimeString, FloorCodeString, TextString As String
        Dim Counter1 As Integer = 0 'Floor time lift file
        ' Passed unchanged to CalcMemLocation together with each slot number.
        Dim Counter2 As Integer = 16
        Dim FloorTime As Integer = 0
        Dim FloorCode As Integer = 0

        ReDim Buffer(19)
        MemLocation = New List(Of Byte)
        TextString = ""
        Counter = 0
        ' The loop makes 499 increments, one fewer than this maximum, so the bar stays in range as
        ' long as it starts at 0, which the reset at the end of the method provides for the next
        ' run.
        ToolStripProgressBar1.Maximum = 500
        fVXSerial.InfoStatus = RM.GetString("UploadingLift", culture)
        UpdateView()
        fVXSerial.SetSerialPort("LocalReceive")

        For i = 1 To (500 - 1)
            ToolStripProgressBar1.Value += 1
            ' The percentage is i / 5 rounded to a whole number: slot 250 shows " 50%", slot 499
            ' (99.8) shows " 100%". Refresh repaints the strip at once because the loop does not
            ' return to the message loop between packets.
            ToolStripStatusLabel1.Text = " " & (i / 5).ToString("F0", CultureInfo.InvariantCulture) & "%"
            StatusStrip1.Refresh()
            ' Packet layout: byte 0 command, 1 and 2 address, 3 to 10 first record, 11 to 18
            ' second record, 19 checksum.
            Buffer(0) = Asc("L") 'Command
            'Memory location
            MemLocation = fVXSerial.CalcMemLocation(i, Counter2)
            Buffer(1) = MemLocation(0)
            Buffer(2) = MemLocation(1)
            'Data
            FloorTimeString = fVXDatFiles(Counter)
            FloorCodeString = fVXDatFiles(Counter + 1)
            'First floor data
            'Floor door
            EncodeValue = 0
            ' Characters 41 to 48 are eight flags, character 41 being bit 0 and 48 bit 7; anything
            ' other than "1" counts as 0, and a record too short to reach them leaves the byte 0
            ' because Mid returns an empty string. Example: "10000001" gives 1 + 128 = 129.
            If Mid(FloorTimeString, 41, 1) = "1" Then EncodeValue += 1
            If Mid(FloorTimeString, 42, 1) = "1" Then EncodeValue += 2
            If Mid(FloorTimeString, 43, 1) = "1" Then EncodeValue += 4
            If Mid(FloorTimeString, 44, 1) = "1" Then EncodeValue += 8
            If Mid(FloorTimeString, 45, 1) = "1" Then EncodeValue += 16
            If Mid(FloorTimeString, 46, 1) = "1" Then EncodeValue += 32
            If Mid(FloorTimeString, 47, 1) = "1" Then EncodeValue += 64
            If Mid(FloorTimeString, 48, 1) = "1" Then EncodeValue += 128
            Buffer(3) = EncodeValue
            'Lift move
            EncodeValue = 0
            ' Characters 49 to 56 make the second flag byte with the same bit order.
            If Mid(FloorTimeString, 49, 1) = "1" Then EncodeValue += 1
            If Mid(FloorTimeString, 50, 1) = "1" Then EncodeValue += 2
            If Mid(FloorTimeString, 51, 1) = "1" Then EncodeValue += 4
            If Mid(FloorTimeString, 52, 1) = "1" Then EncodeValue += 8
            If Mid(FloorTimeString, 53, 1) = "1" Then EncodeValue += 16
            If Mid(FloorTimeString, 54, 1) = "1" Then EncodeValue += 32
            If Mid(FloorTimeString, 55, 1) = "1" Then EncodeValue += 64
            If Mid(FloorTimeString, 56, 1) = "1" Then EncodeValue += 128
            Buffer(4) = EncodeValue
            'Second floor data
            'Floor door
            EncodeValue = 0
            ' The second record fills bytes 11 and 12 with the same two flag bytes, mirroring
            ' bytes 3 and 4.
            If Mid(FloorCodeString, 41, 1) = "1" Then EncodeValue += 1
            If Mid(FloorCodeString, 42, 1) = "1" Then EncodeValue += 2
            If Mid(FloorCodeString, 43, 1) = "1" Then EncodeValue += 4
            If Mid(FloorCodeString, 44, 1) = "1" Then EncodeValue += 8
            If Mid(FloorCodeString, 45, 1) = "1" Then EncodeValue += 16
            If Mid(FloorCodeString, 46, 1) = "1" Then EncodeValue += 32
            If Mid(FloorCodeString, 47, 1) = "1" Then EncodeValue += 64
            If Mid(FloorCodeString, 48, 1) = "1" Then EncodeValue += 128
            Buffer(11) = EncodeValue
            'Lift move
            EncodeValue = 0
            If Mid(FloorCodeString, 49, 1) = "1" Then EncodeValue += 1
            If Mid(FloorCodeString, 50, 1) = "1" Then EncodeValue += 2
            If Mid(FloorCodeString, 51, 1) = "1" Then EncodeValue += 4
            If Mid(FloorCodeString, 52, 1) = "1" Then EncodeValue += 8
            If Mid(FloorCodeString, 53, 1) = "1" Then EncodeValue += 16
            If Mid(FloorCodeString, 54, 1) = "1" Then EncodeValue += 32
            If Mid(FloorCodeString, 55, 1) = "1" Then EncodeValue += 64
            If Mid(FloorCodeString, 56, 1) = "1" Then EncodeValue += 128
            Buffer(12) = EncodeValue
            'First floor time lift
            TextString = Trim(Mid(FloorTimeString, 10, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            ByteNum = BitConverter.GetBytes(FloorTime)

            ' On the little-endian layout of x86 and x64 machines, ByteNum(1) is the high byte and
            ' ByteNum(0) the low one, so the time goes out high byte first: 300 (0x012C) gives
            ' Buffer(5) = 0x01, Buffer(6) = 0x2C.
            Buffer(5) = ByteNum(1)
            Buffer(6) = ByteNum(0)
            'Second floor time lift
            TextString = Trim(Mid(FloorCodeString, 10, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            ByteNum = BitConverter.GetBytes(FloorTime)

            Buffer(13) = ByteNum(1)
            Buffer(14) = ByteNum(0)
            'Floor code
            TextString = Trim(Mid(FloorTimeString, 13, 2))
            If IsNumeric(TextString) = True Then
                FloorCode = CType(TextString, Integer)
            Else
                FloorCode = 0
            End If
            Buffer(7) = FloorCode
            'Second floor code
            TextString = Trim(Mid(FloorCodeString, 13, 2))
            If IsNumeric(TextString) = True Then
                FloorCode = CType(TextString, Integer)
            Else
                FloorCode = 0
            End If
            Buffer(15) = FloorCode
            'First floor speed direction
            TextString = Trim(Mid(FloorTimeString, 37, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            Buffer(8) = FloorTime
            'Second floor speed direction
            TextString = Trim(Mid(FloorCodeString, 37, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            Buffer(16) = FloorTime
            'Expansion data
            Buffer(9) = &H0
            Buffer(10) = &H0
            Buffer(17) = &H0
            Buffer(18) = &H0
            'Calc checksum
            CheckSum = fVXSerial.CalcChecksum(Buffer)
            Buffer(19) = CheckSum
            ' Both flags are cleared before each send so a True left from the previous packet
            ' cannot count as confirmation; the packet is accepted only if both are True after
            ' SendTries.
            ACK = False
            cnt = False
            SendTries(ACK, cnt, Buffer)

            ' Either flag being False aborts. "xxxx" in the resource text is replaced by Counter,
            ' e.g. 20 when slot 11 fails, and Exit For skips the remaining slots but still reaches
            ' the cleanup below.
            If ACK = False Or cnt = False Then
                TextString = RM.GetString("UploadingLiftFailed", culture)
                TextString = TextString.Replace("xxxx", Counter.ToString)
                MessageBox.Show(TextString)
                Exit For
            End If

            ' Advancing only after a confirmed packet keeps slot i paired with records 2(i-1) and
            ' 2(i-1)+1.
            Counter += 2

        Next

        ' Runs after both a full upload and an early exit, leaving the bar at 0 for the next
        ' upload.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()

    End Sub

    ''' <summary>
    ''' Same floor upload, preceded by one settings packet at slot 0, for 500 sends in all; if the
    ''' settings packet is not confirmed, no floor packet is sent.
    ''' </summary>
    Private Sub Upload2216R1()

        Dim Buffer(), ByteNum() As Byte
        Dim Counter As Integer
        Dim ACK As Boolean = False
        Dim i As Integer
        Dim cnt As Boolean = False
        Dim CheckSum As Byte
        Dim MemLocation As List(Of Byte)
        Dim EncodeValue As Integer
        Dim FloorTimeString, FloorCodeString, TextString As String
        Dim Counter1 As Integer = 0 'Floor time lift file
        Dim Counter2 As Integer = 16
        Dim FloorTime As Integer = 0
        Dim FloorCode As Integer = 0
        Dim LUTHex() As Byte

        ReDim Buffer(19)
        MemLocation = New List(Of Byte)
        TextString = ""
        Counter = 0
        ' 501.01 is converted to the Integer 501 on assignment; one settings step plus 499 floor
        ' steps makes 500 increments, within the maximum.
        ToolStripProgressBar1.Maximum = (500.01 + 1)
        fVXSerial.InfoStatus = RM.GetString("UploadingLift", culture)
        UpdateView()
        fVXSerial.SetSerialPort("LocalReceive")

        'Upload Look up table
        For i = 0 To 0
            ToolStripProgressBar1.Value += 1
            ' Dividing by 5.01 keeps the final slot at " 100%" (499 / 5.01 = 99.6); the settings
            ' packet shows " 0%".
            ToolStripStatusLabel1.Text = " " & (i / 5.01).ToString("F0", CultureInfo.InvariantCulture) & "%"
            StatusStrip1.Refresh()
            Buffer(0) = Asc("L") 'Command
            'Memory location
            MemLocation = fVXSerial.CalcMemLocation(i, Counter2)
            ' Counter is not advanced in this loop, so the floor records below still start at
            ' fVXDatFiles(0).
            Buffer(1) = MemLocation(0)
            Buffer(2) = MemLocation(1)
            'TimeUp
            TextString = fVXDatFiles(1049)
            ' An empty or non-numeric entry falls back to 0, as the floor fields do.
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            ' GetBytes of an Integer yields four bytes and only the first two are sent, low byte
            ' first on x86 and x64 machines, the reverse of the floor time order: 300 gives
            ' Buffer(3) = 0x2C, Buffer(4) = 0x01, and a value above 65535 loses its upper bits.
            If LUTHex.Count > 1 Then
                Buffer(3) = LUTHex(0)
                Buffer(4) = LUTHex(1)
            Else
                Buffer(3) = LUTHex(0)
                Buffer(4) = &H0
            End If
            ' Entries 1049 to 1056 fill bytes 3 to 18 in consecutive pairs, so this packet has no
            ' zero expansion bytes.
            TextString = fVXDatFiles(1050)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))
            If LUTHex.Count > 1 Then
                Buffer(5) = LUTHex(0)
                Buffer(6) = LUTHex(1)
            Else
                Buffer(5) = LUTHex(0)
                Buffer(6) = &H0
            End If
            'Expansion
            TextString = fVXDatFiles(1051)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            If LUTHex.Count > 1 Then
                Buffer(7) = LUTHex(0)
                Buffer(8) = LUTHex(1)
            Else
                Buffer(7) = LUTHex(0)
                Buffer(8) = &H0
            End If

            TextString = fVXDatFiles(1052)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            If LUTHex.Count > 1 Then
                Buffer(9) = LUTHex(0)
                Buffer(10) = LUTHex(1)
            Else
                Buffer(9) = LUTHex(0)
                Buffer(10) = &H0
            End If
            'TimeOpen
            TextString = fVXDatFiles(1053)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            If LUTHex.Count > 1 Then
                Buffer(11) = LUTHex(0)
                Buffer(12) = LUTHex(1)
            Else
                Buffer(11) = LUTHex(0)
                Buffer(12) = &H0
            End If
            'TimeHold
            TextString = fVXDatFiles(1054)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            If LUTHex.Count > 1 Then
                Buffer(13) = LUTHex(0)
                Buffer(14) = LUTHex(1)
            Else
                Buffer(13) = LUTHex(0)
                Buffer(14) = &H0
            End If
            'TimeClose
            TextString = fVXDatFiles(1055)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            If LUTHex.Count > 1 Then
                Buffer(15) = LUTHex(0)
                Buffer(16) = LUTHex(1)
            Else
                Buffer(15) = LUTHex(0)
                Buffer(16) = &H0
            End If
            'TimeHall
            TextString = fVXDatFiles(1056)
            LUTHex = BitConverter.GetBytes(If(IsNumeric(TextString), CInt(TextString), 0))

            If LUTHex.Count > 1 Then
                Buffer(17) = LUTHex(0)
                Buffer(18) = LUTHex(1)
            Else
                Buffer(17) = LUTHex(0)
                Buffer(18) = &H0
            End If
            'Calc checksum
            CheckSum = fVXSerial.CalcChecksum(Buffer)
            Buffer(19) = CheckSum
            ACK = False
            cnt = False
            SendTries(ACK, cnt, Buffer)

            ' A failure here reports Counter as 0 and jumps straight to the cleanup, skipping the
            ' whole floor loop.
            If ACK = False Or cnt = False Then
                TextString = RM.GetString("UploadingLiftFailed", culture)
                TextString = TextString.Replace("xxxx", Counter.ToString)
                MessageBox.Show(TextString)
                GoTo UploadDone
            End If
        Next
        'Upload Time floor
        For i = 1 To (500 - 1)
            ToolStripProgressBar1.Value += 1
            ToolStripStatusLabel1.Text = " " & (i / 5.01).ToString("F0", CultureInfo.InvariantCulture) & "%"
            StatusStrip1.Refresh()
            Buffer(0) = Asc("L") 'Command
            'Memory location
            MemLocation = fVXSerial.CalcMemLocation(i, Counter2)
            Buffer(1) = MemLocation(0)
            Buffer(2) = MemLocation(1)
            'Data
            FloorTimeString = fVXDatFiles(Counter)
            FloorCodeString = fVXDatFiles(Counter + 1)
            'First floor data
            'Floor door
            EncodeValue = 0
            If Mid(FloorTimeString, 41, 1) = "1" Then EncodeValue += 1
            If Mid(FloorTimeString, 42, 1) = "1" Then EncodeValue += 2
            If Mid(FloorTimeString, 43, 1) = "1" Then EncodeValue += 4
            If Mid(FloorTimeString, 44, 1) = "1" Then EncodeValue += 8
            If Mid(FloorTimeString, 45, 1) = "1" Then EncodeValue += 16
            If Mid(FloorTimeString, 46, 1) = "1" Then EncodeValue += 32
            If Mid(FloorTimeString, 47, 1) = "1" Then EncodeValue += 64
            If Mid(FloorTimeString, 48, 1) = "1" Then EncodeValue += 128
            Buffer(3) = EncodeValue
            'Lift move
            EncodeValue = 0
            If Mid(FloorTimeString, 49, 1) = "1" Then EncodeValue += 1
            If Mid(FloorTimeString, 50, 1) = "1" Then EncodeValue += 2
            If Mid(FloorTimeString, 51, 1) = "1" Then EncodeValue += 4
            If Mid(FloorTimeString, 52, 1) = "1" Then EncodeValue += 8
            If Mid(FloorTimeString, 53, 1) = "1" Then EncodeValue += 16
            If Mid(FloorTimeString, 54, 1) = "1" Then EncodeValue += 32
            If Mid(FloorTimeString, 55, 1) = "1" Then EncodeValue += 64
            If Mid(FloorTimeString, 56, 1) = "1" Then EncodeValue += 128
            Buffer(4) = EncodeValue
            'Second floor data
            'Floor door
            EncodeValue = 0
            If Mid(FloorCodeString, 41, 1) = "1" Then EncodeValue += 1
            If Mid(FloorCodeString, 42, 1) = "1" Then EncodeValue += 2
            If Mid(FloorCodeString, 43, 1) = "1" Then EncodeValue += 4
            If Mid(FloorCodeString, 44, 1) = "1" Then EncodeValue += 8
            If Mid(FloorCodeString, 45, 1) = "1" Then EncodeValue += 16
            If Mid(FloorCodeString, 46, 1) = "1" Then EncodeValue += 32
            If Mid(FloorCodeString, 47, 1) = "1" Then EncodeValue += 64
            If Mid(FloorCodeString, 48, 1) = "1" Then EncodeValue += 128
            Buffer(11) = EncodeValue
            'Lift move
            EncodeValue = 0
            If Mid(FloorCodeString, 49, 1) = "1" Then EncodeValue += 1
            If Mid(FloorCodeString, 50, 1) = "1" Then EncodeValue += 2
            If Mid(FloorCodeString, 51, 1) = "1" Then EncodeValue += 4
            If Mid(FloorCodeString, 52, 1) = "1" Then EncodeValue += 8
            If Mid(FloorCodeString, 53, 1) = "1" Then EncodeValue += 16
            If Mid(FloorCodeString, 54, 1) = "1" Then EncodeValue += 32
            If Mid(FloorCodeString, 55, 1) = "1" Then EncodeValue += 64
            If Mid(FloorCodeString, 56, 1) = "1" Then EncodeValue += 128
            Buffer(12) = EncodeValue
            'First floor time lift
            TextString = Trim(Mid(FloorTimeString, 10, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            ByteNum = BitConverter.GetBytes(FloorTime)

            Buffer(5) = ByteNum(1)
            Buffer(6) = ByteNum(0)
            'Second floor time lift
            TextString = Trim(Mid(FloorCodeString, 10, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            ByteNum = BitConverter.GetBytes(FloorTime)

            Buffer(13) = ByteNum(1)
            Buffer(14) = ByteNum(0)
            'Floor code
            TextString = Trim(Mid(FloorTimeString, 13, 2))
            If IsNumeric(TextString) = True Then
                FloorCode = CType(TextString, Integer)
            Else
                FloorCode = 0
            End If
            Buffer(7) = FloorCode
            'Second floor code
            TextString = Trim(Mid(FloorCodeString, 13, 2))
            If IsNumeric(TextString) = True Then
                FloorCode = CType(TextString, Integer)
            Else
                FloorCode = 0
            End If
            Buffer(15) = FloorCode
            'First floor speed direction
            TextString = Trim(Mid(FloorTimeString, 37, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            Buffer(8) = FloorTime
            'Second floor speed direction
            TextString = Trim(Mid(FloorCodeString, 37, 3))
            If IsNumeric(TextString) = True Then
                FloorTime = CType(TextString, Integer)
            Else
                FloorTime = 0
            End If
            Buffer(16) = FloorTime
            'Expansion data
            Buffer(9) = &H0
            Buffer(10) = &H0
            Buffer(17) = &H0
            Buffer(18) = &H0
            'Calc checksum
            CheckSum = fVXSerial.CalcChecksum(Buffer)
            Buffer(19) = CheckSum
            ACK = False
            cnt = False
            SendTries(ACK, cnt, Buffer)

            ' Exit For leaves the remaining slots unsent and falls through to the cleanup at
            ' UploadDone.
            If ACK = False Or cnt = False Then
                TextString = RM.GetString("UploadingLiftFailed", culture)
                TextString = TextString.Replace("xxxx", Counter.ToString)
                MessageBox.Show(TextString)
                Exit For
            End If

            Counter += 2

        Next

' Reached both by falling out of the floor loop and by the jump from a failed settings packet, so
' the bar, status text and view are reset on every exit path.
UploadDone:
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()

    End Sub

#End Region

End Class
