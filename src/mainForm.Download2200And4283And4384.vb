Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Threading
Imports System.Array
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads 1024 blocks of 32 bytes. Block 0 holds header fields, blocks 1 to 998 table rows and
    ''' block 999 the device name; blocks 1008 to 1010 each hold one setting.
    ''' </summary>
    Private Sub Download2200()
        Dim data2200(19) As Byte
        Dim retCmd As String = ""
        Dim CmdOK As Boolean
        Dim MasterCodeFailed As Boolean
        Dim SerialData As New List(Of Byte)
        Dim i As Integer
        Dim TempStr As String = ""
        Dim ByteValue As Byte
        Dim StrValue As String
        MasterCodeFailed = False
        CmdOK = False
        retCmd = "R"
        ' SetSerialPort is called with "LocalReceive" before CheckMasterCode, so whatever it sets
        ' is already in place for the check and for the block reads below.
        fVXSerial.SetSerialPort("LocalReceive")
        ' A True result ends the download before the timer, progress bar or status text are
        ' changed.
        MasterCodeFailed = CheckMasterCode(retCmd)

        If MasterCodeFailed = True Then
            Exit Sub
        End If
        ' serialTimer stays off through the pause and is turned on again only around each block's
        ' wait.
        serialTimer.Enabled = False
        ' This runs on the UI thread without pumping messages, so the form does not respond for
        ' one second.
        System.Threading.Thread.Sleep(1000)
        ' Value is cleared before Maximum is set, so each run counts up from zero.
        ToolStripProgressBar1.Value = 0
        ' At most 1024 steps are added, so the bar ends one step below 1025 before it is reset.
        ToolStripProgressBar1.Maximum = 1025
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        ' Each pass takes exactly one 32-byte block off the port; i alone chooses, in the Select
        ' Case below, which list lines that block fills.
        For i = 0 To 1023
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            ' The wait ends once 32 bytes are buffered or SerialTimeout reaches zero. DoEvents
            ' keeps the form painting and lets serialTimer ticks run in the meantime;
            ' SerialTimeout is reset to 20 for every block.
            While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 32
                My.Application.DoEvents()
            End While
            ' Turning the timer off here limits its ticks to the wait for a single block.
            serialTimer.Enabled = False
            ' The buffer count is checked again instead of trusting why the loop ended, so a block
            ' that completes on the last tick is still accepted.
            If VXSerialPort.BytesToRead < 32 Then
                ' A short block from 1011 on still stops the download, but no error box is shown.
                ' For example, a short block at i = 1015 ends the method with no message.
                If i < 1011 Then MsgBox(RM.GetString("DownloadError", culture))
                ' The abort clears the bar and both status texts as the normal end does; list
                ' lines already written by earlier blocks are left in place.
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' i from 0 to 1023 maps to 0 to 100 percent: i = 512 shows "50%" and i = 1023 shows
            ' "100%".
            ToolStripStatusLabel1.Text = " " & (i / 10.23).ToString("F0", Globalization.CultureInfo.InvariantCulture) & "%"
            Me.Refresh()
            ' Clearing first keeps Item(0) to Item(31) tied to the current block only.
            SerialData.Clear()
            ' At least 32 bytes are buffered at this point, so these ReadByte calls do not block
            ' and each result fits a Byte. Any bytes past 32 stay buffered for the next block.
            For x = 0 To 31
                SerialData.Add(VXSerialPort.ReadByte)
            Next
            If Debug_EN Then
                ' Bytes are logged in decimal. "hh" is a 12-hour clock with no AM/PM marker.
                TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " <<< " & SerialData.Item(0).ToString & " "
                For x = 1 To 31
                    TBDebug.Text = TBDebug.Text & SerialData.Item(x).ToString & " "
                Next
                TBDebug.Text = TBDebug.Text & vbNewLine
            End If

            ' Blocks are told apart only by their position i, never by a byte inside them.
            Select Case i
                Case 0
                    TempStr = ""
                    For x = 0 To 15
                        ' Bytes 20 to 125 decimal are kept as characters and all others become
                        ' spaces, so the name always fills 16 columns.
                        If SerialData.Item(x) < 126 And SerialData.Item(x) >= 20 Then
                            TempStr = TempStr & ChrW(SerialData.Item(x))
                        Else
                            TempStr = TempStr & " "
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempStr, 1008)
                    TempStr = ""
                    For x = 16 To 21
                        ' Each byte up to &H39 is written as its decimal value, so 7 gives "7" but
                        ' &H35 gives "53"; only larger bytes become a single space.
                        If SerialData.Item(x) > &H39 Then
                            TempStr = TempStr & " "
                        Else
                            TempStr = TempStr & SerialData.Item(x).ToString
                        End If
                    Next
                    ' Six bytes give a string of 6 to 12 characters here, since bytes 10 to 57
                    ' print as two digits and bytes 0 to 9 as one.
                    fVXDatFiles.UpdateListLine(TempStr, 1009)
                    TempStr = Hex(SerialData.Item(22))
                    If (TempStr.Length = 2) Then
                        If Microsoft.VisualBasic.Mid(TempStr, 1, 1) = "1" Then
                            fVXDatFiles.UpdateListLine("Master", 1010)
                        Else
                            fVXDatFiles.UpdateListLine("Slave", 1010)
                        End If
                        TempStr = Microsoft.VisualBasic.Mid(TempStr, 2, 1)
                    Else
                        fVXDatFiles.UpdateListLine("Slave", 1010)
                    End If
                    fVXDatFiles.UpdateListLine(TempStr, 1011)
                    TempStr = Hex(SerialData.Item(23))
                    If (TempStr.Length = 2) Then
                        Select Case Microsoft.VisualBasic.Mid(TempStr, 1, 1)
                            Case "0"
                                fVXDatFiles.UpdateListLine("English", 1012)
                            Case "1"
                                fVXDatFiles.UpdateListLine("Italian", 1012)
                            Case "2"
                                fVXDatFiles.UpdateListLine("Spanish", 1012)
                            Case "3"
                                fVXDatFiles.UpdateListLine("Portugeuse", 1012)
                            Case "4"
                                fVXDatFiles.UpdateListLine("French", 1012)
                            Case "5"
                                fVXDatFiles.UpdateListLine("German", 1012)
                        End Select
                        TempStr = Microsoft.VisualBasic.Mid(TempStr, 2, 1)
                    End If
                    Select Case TempStr
                        Case "0"
                            fVXDatFiles.UpdateListLine("None", 1013)
                        Case 1
                            fVXDatFiles.UpdateListLine("Individual", 1013)
                        Case 2
                            fVXDatFiles.UpdateListLine("Combined", 1013)
                    End Select

                    TempStr = ""
                    For x = 24 To 29
                        If SerialData.Item(x) > &H39 Then
                            TempStr = TempStr & " "
                        Else
                            TempStr = TempStr & SerialData.Item(x).ToString
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempStr, 1014)
                    ' Bytes 30 and 31 are written as plain decimal, 0 to 255, with no filtering.
                    fVXDatFiles.UpdateListLine(SerialData.Item(30).ToString, 1015)
                    fVXDatFiles.UpdateListLine(SerialData.Item(31).ToString, 1016)

                Case 1 To 998
                    ' For i = 7 this gives "7" followed by two spaces.
                    TempStr = i.ToString
                    ' Pads the block number to three columns; the highest, 998, still fits.
                    TempStr = TempStr & Space(3 - TempStr.Length)
                    For x = 16 To 21
                        ' Bytes &H0A to &H7E are shifted up by &H30 and written as that character
                        ' code; &H11 becomes code &H41. Bytes 0 to 9 print as their digit and
                        ' bytes above &H7E as a space, so each byte fills one column.
                        If (SerialData.Item(x) > &H9) And (SerialData.Item(x) <= &H7E) Then
                            TempStr = TempStr & ChrW(SerialData.Item(x) + &H30).ToString
                        Else
                            If SerialData.Item(x) > &H7E Then
                                TempStr = TempStr & " "
                            Else
                                TempStr = TempStr & SerialData.Item(x).ToString
                            End If
                        End If
                    Next
                    ' Byte 22 is written only up to 180 and byte 23 only up to 32, left-aligned in
                    ' 3 and 2 columns. Larger values leave the columns blank, so the widths stay
                    ' fixed.
                    If (SerialData.Item(22) <= 180) Then
                        ' Byte 45 gives "45 " and byte 180 gives "180"; the 180 limit keeps 3 -
                        ' Length from going negative.
                        StrValue = SerialData.Item(22).ToString
                        StrValue = StrValue & Space(3 - StrValue.Length)
                        TempStr = TempStr & StrValue
                    Else
                        TempStr = TempStr & Space(3)
                    End If
                    If (SerialData.Item(23) <= 32) Then
                        ' Byte 7 gives "7 " and byte 32 gives "32".
                        StrValue = SerialData.Item(23).ToString
                        StrValue = StrValue & Space(2 - StrValue.Length)
                        TempStr = TempStr & StrValue
                    Else
                        TempStr = TempStr & Space(2)
                    End If

                    For x = 24 To 29
                        If SerialData.Item(x) > &H9 Then
                            TempStr = TempStr & " "
                        Else
                            TempStr = TempStr & SerialData.Item(x).ToString
                        End If
                    Next
                    ' The 16 name bytes take prefix columns 20 to 35, counting from 0, after the 3
                    ' + 6 + 3 + 2 + 6 = 20 field columns.
                    For x = 0 To 15
                        If SerialData.Item(x) < 126 And SerialData.Item(x) >= 20 Then
                            TempStr = TempStr & ChrW(SerialData.Item(x))
                        Else
                            TempStr = TempStr & " "
                        End If
                    Next
                    ' The kept tail starts at column 36, so the new prefix must be exactly 36
                    ' characters: 3 index + 6 + 3 + 2 + 6 + 16 name = 36. That holds because
                    ' bytes 24 to 29 each fill one column: 0 to 9 print as their digit and larger
                    ' bytes as a space.
                    StrValue = fVXDatFiles.GetSubStringToEnd(i - 1, 36)
                    ' The new line is this block's 36-character prefix joined to the tail read
                    ' just above, so the tail has to be fetched from line i - 1 before the line is
                    ' replaced.
                    fVXDatFiles.UpdateListLine(TempStr & StrValue, i - 1)
                ' Blocks 1000 to 1007 and 1011 to 1023 fall to Case Else and only advance the
                ' progress bar.
                Case 999 ' device name
                    TempStr = ""
                    For x = 0 To 15
                        If SerialData.Item(x) < 126 And SerialData.Item(x) >= 20 Then
                            TempStr = TempStr & ChrW(SerialData.Item(x))
                        Else
                            TempStr = TempStr & " "
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempStr, 1017)
                Case 1008
                    ' Comparing ByteValue.ToString with "1" is the same test as ByteValue = 1.
                    ByteValue = SerialData.Item(0)
                    TempStr = ByteValue.ToString
                    ' Only a byte of exactly 1 selects 900Series; any other value, 0 included,
                    ' gives 3000Series.
                    If TempStr = "1" Then
                        fVXDatFiles.UpdateListLine("900Series", 1018)
                    Else
                        fVXDatFiles.UpdateListLine("3000Series", 1018)
                    End If
                Case 1009
                    fVXDatFiles.UpdateListLine(SerialData.Item(0).ToString, 1019)
                Case 1010  ' main/local
                    ByteValue = SerialData.Item(0)
                    TempStr = ByteValue.ToString
                    ' Same test as block 1008: only 1 gives Main, so 0 and 2 both give Local.
                    If TempStr = "1" Then
                        fVXDatFiles.UpdateListLine("Main", 1020)
                    Else
                        fVXDatFiles.UpdateListLine("Local", 1020)
                    End If
                ' Nothing is stored, but the block has already been taken off the port, so the
                ' next block still starts on a 32-byte boundary.
                Case Else
            End Select

            ' This step sits after the Select, so it also counts blocks that matched no case.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ' The normal end clears the same items as the abort path, leaving the view ready for the
        ' next download.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()

    End Sub
    ''' <summary>
    ''' Reads 48 blocks of 32 bytes. Block 0 holds header fields, blocks 1 to 42 table rows, and
    ''' blocks 46 and 47 one setting each.
    ''' </summary>
    Private Sub Download4283()
        Dim data2200(19) As Byte
        Dim retCmd As String = ""
        Dim CmdOK As Boolean
        Dim MasterCodeFailed As Boolean
        Dim SerialData As New List(Of Byte)
        Dim i As Integer
        Dim TempStr As String = ""
        Dim ByteValue As Byte
        Dim StrValue As String

        MasterCodeFailed = False
        CmdOK = False
        retCmd = "R"
        fVXSerial.SetSerialPort("LocalReceive")
        ' Same master-code check as Download2200; a True result returns before the bar or status
        ' is touched.
        MasterCodeFailed = CheckMasterCode(retCmd)

        If MasterCodeFailed = True Then
            Exit Sub
        End If
        serialTimer.Enabled = False
        ' As in Download2200, this pause blocks the UI thread for one second.
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' Maximum equals the block count, so after block 47 Value is exactly 48 and the bar is
        ' full before the reset.
        ToolStripProgressBar1.Maximum = 48

        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        ' Only 48 blocks are read, and the row and setting blocks sit at other indexes than in
        ' Download2200.
        For i = 0 To 47
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            ' SerialTimeout is reset to 20 for each block, and the wait ends on 32 buffered bytes
            ' or a zero timeout, as in Download2200.
            While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 32
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            If VXSerialPort.BytesToRead < 32 Then
                ' Unlike Download2200, a short block at any index shows the error.
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ' i from 0 to 47 maps to 0 to 100 percent: i = 24 shows "51%" and i = 47 shows "100%".
            ToolStripStatusLabel1.Text = " " & (i / 0.47).ToString("F0", Globalization.CultureInfo.InvariantCulture) & "%"
            ' Unlike Download2200, there is no Refresh call, so the new percentage shows once
            ' messages are next pumped.
            SerialData.Clear()
            For x = 0 To 31
                SerialData.Add(VXSerialPort.ReadByte)
            Next
            If Debug_EN Then
                TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " <<< " & SerialData.Item(0).ToString & " "
                For x = 1 To 31
                    TBDebug.Text = TBDebug.Text & SerialData.Item(x).ToString & " "
                Next
                TBDebug.Text = TBDebug.Text & vbNewLine
            End If
            Select Case i
                Case 0
                    TempStr = Hex(SerialData.Item(22))
                    If (TempStr.Length = 2) Then
                        If Microsoft.VisualBasic.Mid(TempStr, 1, 1) = "1" Then
                            fVXDatFiles.UpdateListLine("Master", 1010)
                        Else
                            fVXDatFiles.UpdateListLine("Slave", 1010)
                        End If
                        TempStr = Microsoft.VisualBasic.Mid(TempStr, 2, 1)
                    Else
                        fVXDatFiles.UpdateListLine("Slave", 1010)
                    End If
                    Dim Value As Integer = CInt("&H" & TempStr)
                    TempStr = Value.ToString
                    fVXDatFiles.UpdateListLine(TempStr, 1011)
                    TempStr = ""
                    For x = 24 To 29
                        If SerialData.Item(x) > &H39 Then
                            TempStr = TempStr & " "
                        Else
                            TempStr = TempStr & SerialData.Item(x).ToString
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempStr, 1014)
                    fVXDatFiles.UpdateListLine(SerialData.Item(30).ToString, 1015)
                    fVXDatFiles.UpdateListLine(SerialData.Item(31).ToString, 1016)
                Case 1 To 42
                    TempStr = i.ToString
                    TempStr = TempStr & Space(3 - TempStr.Length)
                    For x = 16 To 21
                        If (SerialData.Item(x) > &H9) And (SerialData.Item(x) <= &H7E) Then
                            TempStr = TempStr & ChrW(SerialData.Item(x) + &H30).ToString
                        Else
                            If SerialData.Item(x) > &H7E Then
                                TempStr = TempStr & " "
                            Else
                                TempStr = TempStr & SerialData.Item(x).ToString
                            End If
                        End If
                    Next
                    If (SerialData.Item(22) <= 180) Then
                        StrValue = SerialData.Item(22).ToString
                        StrValue = StrValue & Space(3 - StrValue.Length)
                        TempStr = TempStr & StrValue
                    Else
                        TempStr = TempStr & Space(3)
                    End If
                    If (SerialData.Item(23) <= 32) Then
                        StrValue = SerialData.Item(23).ToString
                        StrValue = StrValue & Space(2 - StrValue.Length)
                        TempStr = TempStr & StrValue
                    Else
                        TempStr = TempStr & Space(2)
                    End If

                    ' Bytes 24 to 29 of a row block are never read in this layout.
                    For x = 24 To 29
                        TempStr = TempStr & " "
                    Next
                    For x = 0 To 15
                        If SerialData.Item(x) < 126 And SerialData.Item(x) >= 20 Then
                            TempStr = TempStr & ChrW(SerialData.Item(x))
                        Else
                            TempStr = TempStr & " "
                        End If
                    Next
                    ' Columns 24 to 29 are always blanked here, so the prefix is always 3 + 6 + 3
                    ' + 2 + 6 + 16 = 36 characters and meets the tail kept from column 36.
                    StrValue = fVXDatFiles.GetSubStringToEnd(i - 1, 36)
                    fVXDatFiles.UpdateListLine(TempStr & StrValue, i - 1)
                Case 46  ' main/local
                    ByteValue = SerialData.Item(0)
                    TempStr = ByteValue.ToString
                    If TempStr = "1" Then
                        fVXDatFiles.UpdateListLine("Main", 1020)
                    Else
                        fVXDatFiles.UpdateListLine("Local", 1020)
                    End If
                Case 47
                    ByteValue = SerialData.Item(0)
                    TempStr = ByteValue.ToString
                    If TempStr = "1" Then
                        fVXDatFiles.UpdateListLine("1", 1045)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1045)
                    End If

                ' Blocks 43 to 45 fall here and only advance the bar.
                Case Else
            End Select

            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ' The normal end resets the bar and status texts as the abort path does.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub
    ''' <summary>
    ''' Reads 48 blocks of 32 bytes. Block 0 holds header fields without a role, blocks 1 to 42
    ''' table rows, and blocks 45 and 46 one setting each.
    ''' </summary>
    Private Sub Download4384()
        Dim data2200(19) As Byte
        Dim retCmd As String = ""
        Dim CmdOK As Boolean
        Dim MasterCodeFailed As Boolean
        Dim SerialData As New List(Of Byte)
        Dim i As Integer
        Dim TempStr As String = ""
        Dim ByteValue As Byte
        Dim StrValue As String

        MasterCodeFailed = False
        CmdOK = False
        retCmd = "R"
        fVXSerial.SetSerialPort("LocalReceive")
        ' The sequence up to the header matches Download4283: master-code check, one-second pause,
        ' Maximum of 48.
        MasterCodeFailed = CheckMasterCode(retCmd)

        If MasterCodeFailed = True Then
            Exit Sub
        End If
        serialTimer.Enabled = False
        System.Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' Value reaches 48, equal to Maximum, after block 47.
        ToolStripProgressBar1.Maximum = 48

        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        For i = 0 To 47
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 32
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            If VXSerialPort.BytesToRead < 32 Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ToolStripStatusLabel1.Text = " " & (i / 0.47).ToString("F0", Globalization.CultureInfo.InvariantCulture) & "%"

            SerialData.Clear()
            For x = 0 To 31
                SerialData.Add(VXSerialPort.ReadByte)
            Next
            ' The debug log has the same form as in the other downloads: the time, then the 32
            ' bytes in decimal.
            If Debug_EN Then
                TBDebug.Text = TBDebug.Text & Date.Now.ToString("hh:mm:ss fff") & " <<< " & SerialData.Item(0).ToString & " "
                For x = 1 To 31
                    TBDebug.Text = TBDebug.Text & SerialData.Item(x).ToString & " "
                Next
                TBDebug.Text = TBDebug.Text & vbNewLine
            End If
            Select Case i
                Case 0
                    TempStr = Hex(SerialData.Item(22))
                    If (TempStr.Length = 2) Then
                        TempStr = Microsoft.VisualBasic.Mid(TempStr, 2, 1)
                    End If
                    ' "B" becomes 11 here, and a byte below &H10 already gives one digit, so &H07
                    ' writes "7".
                    Dim Value As Integer = CInt("&H" & TempStr)
                    TempStr = Value.ToString
                    fVXDatFiles.UpdateListLine(TempStr, 1011)
                    TempStr = ""
                    For x = 24 To 29
                        If SerialData.Item(x) > &H39 Then
                            TempStr = TempStr & " "
                        Else
                            TempStr = TempStr & SerialData.Item(x).ToString
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempStr, 1014)
                    fVXDatFiles.UpdateListLine(SerialData.Item(30).ToString, 1015)
                    fVXDatFiles.UpdateListLine(SerialData.Item(31).ToString, 1016)
                ' The row layout matches Download4283, with bytes 24 to 29 blanked.
                Case 1 To 42
                    TempStr = i.ToString
                    TempStr = TempStr & Space(3 - TempStr.Length)
                    For x = 16 To 21
                        If (SerialData.Item(x) > &H9) And (SerialData.Item(x) <= &H7E) Then
                            TempStr = TempStr & ChrW(SerialData.Item(x) + &H30).ToString
                        Else
                            If SerialData.Item(x) > &H7E Then
                                TempStr = TempStr & " "
                            Else
                                TempStr = TempStr & SerialData.Item(x).ToString
                            End If
                        End If
                    Next
                    If (SerialData.Item(22) <= 180) Then
                        StrValue = SerialData.Item(22).ToString
                        StrValue = StrValue & Space(3 - StrValue.Length)
                        TempStr = TempStr & StrValue
                    Else
                        TempStr = TempStr & Space(3)
                    End If
                    If (SerialData.Item(23) <= 32) Then
                        StrValue = SerialData.Item(23).ToString
                        StrValue = StrValue & Space(2 - StrValue.Length)
                        TempStr = TempStr & StrValue
                    Else
                        TempStr = TempStr & Space(2)
                    End If

                    For x = 24 To 29
                        TempStr = TempStr & " "
                    Next
                    For x = 0 To 15
                        If SerialData.Item(x) < 126 And SerialData.Item(x) >= 20 Then
                            TempStr = TempStr & ChrW(SerialData.Item(x))
                        Else
                            TempStr = TempStr & " "
                        End If
                    Next
                    StrValue = fVXDatFiles.GetSubStringToEnd(i - 1, 36)
                    fVXDatFiles.UpdateListLine(TempStr & StrValue, i - 1)
                Case 45
                    ByteValue = SerialData.Item(0)
                    TempStr = ByteValue.ToString
                    If TempStr = "1" Then
                        fVXDatFiles.UpdateListLine("1", 1046)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1046)
                    End If
                Case 46   ' main/local
                    ByteValue = SerialData.Item(0)
                    TempStr = ByteValue.ToString
                    If TempStr = "1" Then
                        fVXDatFiles.UpdateListLine("Main", 1020)
                    Else
                        fVXDatFiles.UpdateListLine("Local", 1020)
                    End If
                ' Blocks 43, 44 and 47 fall here and only advance the bar.
                Case Else
            End Select
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ' The normal end resets the bar and status texts as the abort path does.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub
End Class
