' Pulls a panel's configuration over the serial port into the data file, one 32-byte block at a
' time, using two variants that share the same read loop. Both first switch the port to
' LocalReceive. DownloadUIM138 then sends an 'R' request through SendByte, while
' Download2200_254User decides whether to go on from CheckMasterCode. After that, each pauses one
' second and reads 256 blocks, waiting on VXSerialPort for 32 buffered bytes and optionally
' echoing each block to TBDebug. Each block is decoded by its block number into fixed-width text
' for fVXDatFiles.UpdateListLine, and the progress bar, status label and fVXSerial.InfoStatus are
' cleared on every exit once reading has begun.
Imports System.Threading
Imports Microsoft.Win32
Imports System.IO
Imports System.IO.Ports

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Serial Communication"

    Private Sub DownloadUIM138()
        Dim SendBytes(19) As Byte, TempMessage As String = ""
        Dim tmpSerialData As New List(Of Byte)
        Dim TempMessage2 As String = "", PortOpen, PanelResponse As Boolean

        PanelResponse = False
        ' ReDim without Preserve leaves 20 zero bytes, so only the first byte, set below, carries
        ' a value.
        ReDim SendBytes(19)
        tmpSerialData = New List(Of Byte)
        PortOpen = False
        TempMessage = "R"
        ' Asc gives 82 for 'R', the only non-zero byte of the request.
        SendBytes(0) = Asc(TempMessage)

        fVXSerial.SetSerialPort("LocalReceive")
        PanelResponse = False
        PortOpen = False
        ' PanelResponse and PortOpen were both reset to False just above, so the check below
        ' passes only if SendByte leaves both True.
        SendByte(PanelResponse, PortOpen, SendBytes)

        If Not PanelResponse Or Not PortOpen Then  'Most likely an invalid master code or no panel connected
            MessageBox.Show(RM.GetString("PanelDidNotRespond", culture))
            ToolStripProgressBar1.Value = 0
            fVXSerial.InfoStatus = ""
            UpdateView()
            Exit Sub
        Else
            serialTimer.Enabled = False     'Disable timer
            ' Sleep blocks the UI thread, so the form neither repaints nor handles input during
            ' this second.
            Thread.Sleep(1000)              'Wait for Trigger to get ready
            ToolStripProgressBar1.Value = 0
            ' A maximum of 256 equals the number of blocks read, so one increment per block fills
            ' the bar exactly.
            ToolStripProgressBar1.Maximum = 256
            fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
            UpdateView()
            For i As Integer = 0 To 255
                fVXSerial.SerialTimeout = 20        'Arbitrary delay for a response from the panel ~ 20 mSec
                serialTimer.Enabled = True
                ' Waits for a full 32-byte block and exits only when SerialTimeout is no longer
                ' positive or 32 bytes are buffered. DoEvents keeps the message loop running so
                ' timer and UI events are processed while this method spins.
                Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 32
                    My.Application.DoEvents()
                Loop
                serialTimer.Enabled = False         'Disable timer
                If VXSerialPort.BytesToRead < 32 Then    'No response within Timeout + serial port reception of N bytes
                    ' The message is shown only for blocks 0 to 198. A shortfall from block 199 on
                    ' ends the download silently, keeping every line already written.
                    If i < 199 Then MsgBox(RM.GetString("DownloadError", culture))
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
                ' The block index divided by 2.55 gives the percentage, so block 128 shows 50% and
                ' block 255 shows 100%. Invariant culture keeps the text independent of the user's
                ' locale.
                ToolStripStatusLabel1.Text = " " + (i / 2.55).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) + "%"
                'Read bytes from serial port
                tmpSerialData.Clear()
                ' Exactly 32 bytes are taken, matching the wait above. Any extra bytes stay
                ' buffered and count toward the next block's 32.
                For j As Integer = 0 To 31
                    tmpSerialData.Add(VXSerialPort.ReadByte)
                Next
                If Debug_EN Then
                    ' Each block becomes one log line: 12-hour time with milliseconds, the <<<
                    ' marker, then all 32 bytes as decimal values.
                    TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + tmpSerialData(0).ToString + " "
                    For j As Integer = 1 To 31
                        TBDebug.Text = TBDebug.Text + tmpSerialData(j).ToString + " "
                    Next
                    TBDebug.Text = TBDebug.Text + vbCrLf
                End If
                Select Case i
                    Case 0 To 179
                        ' Adding 1.0 makes the record number 1-based, so block 0 gives '1', padded
                        ' to '1  ' to fill three columns; the largest value, 180, fills all three.
                        TempMessage = (i + 1.0).ToString
                        TempMessage = TempMessage & Space(3 - TempMessage.Length)

                        ' Bytes 16 to 21 give one character each. Values 0 to 9 become that digit,
                        ' 10 to 126 are shifted by 48 (17 becomes 'A', 10 becomes ':'), and values
                        ' above 126 become a space.
                        For d As Integer = 16 To 21
                            If tmpSerialData(d) > 9 And tmpSerialData(d) <= 126 Then  'Then alphanumeric character
                                TempMessage = TempMessage + ChrW(tmpSerialData(d) + 48)
                            ElseIf tmpSerialData(d) > 126 Then
                                TempMessage = TempMessage + " "
                            Else
                                TempMessage = TempMessage + tmpSerialData(d).ToString
                            End If
                        Next
                        ' Byte 22 is written left-aligned in three columns when it is 180 or less,
                        ' so 45 becomes '45 '. Larger values leave the columns blank so later
                        ' fields keep their position.
                        If tmpSerialData(22) <= 180 Then
                            TempMessage2 = tmpSerialData(22).ToString
                            TempMessage2 = TempMessage2 & Space(3 - TempMessage2.Length)
                            TempMessage = TempMessage & TempMessage2

                        Else
                            TempMessage = TempMessage & Space(3)
                        End If
                        ' Byte 23 takes two columns the same way but is limited to 0 to 32, so 7
                        ' becomes '7 '.
                        If tmpSerialData(23) <= 32 Then
                            TempMessage2 = tmpSerialData(23).ToString
                            TempMessage2 = TempMessage2 & Space(2 - TempMessage2.Length)
                            TempMessage = TempMessage & TempMessage2

                        Else    'Disconnnect this zone
                            TempMessage = TempMessage & Space(2)
                        End If
                        ' A time byte of 0 to 9 adds one digit, so the field spans six columns
                        ' only when all six bytes are single digits. Values 10 to 57 add two
                        ' characters each, and values above 57 add a space.
                        For e As Integer = 24 To 29             'Read Time
                            If tmpSerialData(e) > 57 Then
                                TempMessage = TempMessage & " "
                            Else
                                TempMessage = TempMessage & tmpSerialData(e).ToString
                            End If
                        Next

                        ' Only codes 32 to 125 are copied as characters. Everything else,
                        ' including 126 and above, becomes a space, so the 16-column text field
                        ' keeps its width.
                        For e As Integer = 0 To 15              'Read text
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        ' 36 equals the width built above (3 + 6 + 3 + 2 + 6 + 16) when every time
                        ' byte is one digit. The fragment GetSubStringToEnd returns for line i and
                        ' offset 36 is appended after the decoded fields, and the result
                        ' overwrites list line i.
                        TempMessage2 = fVXDatFiles.GetSubStringToEnd(i, 36)
                        fVXDatFiles.UpdateListLine(TempMessage & TempMessage2, i)

                    ' Blocks 200 to 206 each carry 32 text bytes, decoded with the same 32-to-125
                    ' printable rule into a 32-character line; only the destination line differs
                    ' between them.
                    Case 200        '1008  6	Access Code
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1008)

                    Case 201        '1017	7	Custom Name
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1017)

                    Case 202        '1021	8	Custom Trouble Name
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1021)

                    Case 203        '1022	9	Custom Zone Text 1 
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1022)

                    Case 204        '1023	10	Custom Zone Text 2 
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1023)

                    Case 205        '1024	11	Custom Zone Text 3
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1024)

                    Case 206        '1025	12	Custom Zone Text 4
                        TempMessage = ""
                        For e As Integer = 0 To 31
                            If tmpSerialData(e) < 126 And tmpSerialData(e) >= 32 Then
                                TempMessage = TempMessage & ChrW(tmpSerialData(e))
                            Else
                                TempMessage = TempMessage & " "
                            End If
                        Next
                        fVXDatFiles.UpdateListLine(TempMessage, 1025)

                    Case 207        '1026	13	Zone Attributes
                        fVXDatFiles.UpdateListLine(tmpSerialData(0).ToString, 1026)
                        fVXDatFiles.UpdateListLine(tmpSerialData(1).ToString, 1027)
                        fVXDatFiles.UpdateListLine(tmpSerialData(2).ToString, 1028)
                        fVXDatFiles.UpdateListLine(tmpSerialData(3).ToString, 1029)
                        fVXDatFiles.UpdateListLine(tmpSerialData(4).ToString, 1030)
                        fVXDatFiles.UpdateListLine(tmpSerialData(5).ToString, 1031)
                        Try
                            fVXDatFiles.UpdateListLine(tmpSerialData(6).ToString, 1032)
                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1032)
                        End Try
                        ' Hex adds no leading zero, so 0, 1 and 2 arrive as '0', '1' and '2'. The
                        ' numeric Case labels below compare against the converted string, so '1'
                        ' matches 1.
                        TempMessage = Hex(tmpSerialData(7))
                        Select Case TempMessage
                            Case "0"
                                fVXDatFiles.UpdateListLine("None", 1013)
                            Case 1
                                fVXDatFiles.UpdateListLine("Individual", 1013)
                            Case 2
                                fVXDatFiles.UpdateListLine("Combined", 1013)

                        End Select
                End Select

                ' Incremented for every block, including those not stored, so the bar reaches 256
                ' after block 255.
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
            Next

            ' Reset after the last block so the next download starts from an empty bar and status.
            ToolStripProgressBar1.Value = 0
            fVXSerial.InfoStatus = ""
            ToolStripStatusLabel1.Text = ""
            UpdateView()
        End If

    End Sub

    Private Sub Download2200_254User()
        Dim SendBytes(19) As Byte, TempMessage As String = ""
        Dim tmpSerialData As New List(Of Byte)
        Dim TempMessage2 As String = "", PortOpen, PanelResponse, MasterCodeValidated As Boolean

        PanelResponse = False
        ReDim SendBytes(19)
        tmpSerialData = New List(Of Byte)
        PortOpen = False
        TempMessage = "R"
        fVXSerial.SetSerialPort("LocalReceive")
        ' No request is sent here. The 'R' string is passed to CheckMasterCode, whose result alone
        ' decides whether the download proceeds.
        MasterCodeValidated = Me.CheckMasterCode(TempMessage)
        ' A True result returns before any progress or status state is touched; only False
        ' continues.
        If MasterCodeValidated Then 'Invalid Master Code. Do not continue
            Exit Sub
        End If

        serialTimer.Enabled = False     'Disable timer
        Thread.Sleep(1000)              'Wait for Trigger to get ready
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 256
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        For i As Integer = 0 To 255     '2200 and 254in user
            fVXSerial.SerialTimeout = 20        'Arbitrary delay for a response from the panel ~ 20 mSec
            serialTimer.Enabled = True
            Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 32
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False         'Disable timer
            If VXSerialPort.BytesToRead < 32 Then    'No response within Timeout + serial port reception of N bytes
                ' Only a shortfall before block 254 is reported. If block 254 or 255 does not
                ' arrive, the method stops quietly with the earlier lines already written.
                If i < 254 Then MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            End If
            ToolStripStatusLabel1.Text = " " + (i / 2.55).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) + "%"
            ' Refresh repaints the form immediately, so the new percentage and bar value appear
            ' before the block is read.
            Me.Refresh()     'This updates the Progress Bar
            'Read bytes from serial port
            tmpSerialData.Clear()
            For j As Integer = 0 To 31
                tmpSerialData.Add(VXSerialPort.ReadByte)
            Next
            If Debug_EN Then
                TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + tmpSerialData(0).ToString + " "
                For j As Integer = 1 To 31
                    TBDebug.Text = TBDebug.Text + tmpSerialData(j).ToString + " "
                Next
                TBDebug.Text = TBDebug.Text + vbCrLf
            End If
            Select Case i
                Case 0        '1008  6	Access Code
                    TempMessage = ""
                    ' Header text accepts codes 20 to 125, so codes 20 to 31 are copied as
                    ' characters rather than replaced by spaces.
                    For e As Integer = 0 To 15
                        If tmpSerialData(e) < 126 And tmpSerialData(e) >= 20 Then
                            TempMessage = TempMessage & ChrW(tmpSerialData(e))
                        Else
                            TempMessage = TempMessage & " "
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempMessage, 1008)
                    TempMessage = ""
                    ' Each of the six bytes is shown as its decimal value, or as a space when
                    ' above 57.
                    For e As Integer = 16 To 21             'Read date
                        If tmpSerialData(e) > 57 Then
                            TempMessage = TempMessage & " "
                        Else
                            TempMessage = TempMessage & tmpSerialData(e).ToString
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempMessage, 1009)
                    TempMessage = Hex(tmpSerialData(22))            'Master - Slave
                    If TempMessage.Length = 2 Then 'Both Master and Slave configuration
                        If Mid(TempMessage, 1, 1) = "1" Then
                            fVXDatFiles.UpdateListLine("Master", 1010)
                        Else
                            fVXDatFiles.UpdateListLine("Slave", 1010)
                        End If
                        TempMessage = Mid(TempMessage, 2, 1)        'Discard Master - Slave; Use the password
                    Else                                            'Only Slave configuration; 2200 Panel
                        fVXDatFiles.UpdateListLine("Slave", 1010)
                    End If
                    fVXDatFiles.UpdateListLine(TempMessage, 1011)

                    TempMessage = Hex(tmpSerialData(23))            'Language
                    If TempMessage.Length = 2 Then
                        Select Case Mid(TempMessage, 1, 1)          'Ignore Master - Slave; Use Language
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
                        TempMessage = Mid(TempMessage, 2, 1)        'Discard language; Use the message format
                    End If
                    Select Case TempMessage                         'Message format
                        Case "0"
                            fVXDatFiles.UpdateListLine("None", 1013)
                        Case 1
                            fVXDatFiles.UpdateListLine("Individual", 1013)
                        Case 2
                            fVXDatFiles.UpdateListLine("Combined", 1013)
                    End Select

                    TempMessage = ""
                    For e As Integer = 24 To 29             'Read date
                        If tmpSerialData(e) > 57 Then
                            TempMessage = TempMessage & " "
                        Else
                            TempMessage = TempMessage & tmpSerialData(e).ToString
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempMessage, 1014)
                    ' Bytes 30 and 31 are stored unchanged as decimal strings.
                    fVXDatFiles.UpdateListLine(tmpSerialData(30).ToString, 1015)           'Function
                    fVXDatFiles.UpdateListLine(tmpSerialData(31).ToString, 1016)           'Phone number type
                Case 1 To 254                                               'Zone Descriptor lines
                    TempMessage = i.ToString
                    TempMessage = TempMessage & Space(3 - TempMessage.Length)
                    For d As Integer = 16 To 21
                        If tmpSerialData(d) > 9 And tmpSerialData(d) <= 126 Then  'Then alphanumeric character
                            TempMessage = TempMessage + ChrW(tmpSerialData(d) + 48)
                        ElseIf tmpSerialData(d) > 126 Then
                            TempMessage = TempMessage + " "
                        Else
                            TempMessage = TempMessage + tmpSerialData(d).ToString
                        End If
                    Next

                    If tmpSerialData(22) <= 180 Then
                        TempMessage2 = tmpSerialData(22).ToString
                        TempMessage2 = TempMessage2 & Space(3 - TempMessage2.Length)
                        TempMessage = TempMessage & TempMessage2

                    Else
                        TempMessage = TempMessage & Space(3)
                    End If
                    If tmpSerialData(23) <= 32 Then
                        TempMessage2 = tmpSerialData(23).ToString
                        TempMessage2 = TempMessage2 & Space(2 - TempMessage2.Length)
                        TempMessage = TempMessage & TempMessage2

                    Else    'Disconnnect this zone
                        TempMessage = TempMessage & Space(2)
                    End If
                    For e As Integer = 24 To 29             'Read Time
                        If tmpSerialData(e) > 57 Then
                            TempMessage = TempMessage & " "
                        Else
                            TempMessage = TempMessage & tmpSerialData(e).ToString
                        End If
                    Next

                    For e As Integer = 0 To 15              'Read text
                        If tmpSerialData(e) < 126 And tmpSerialData(e) >= 20 Then
                            TempMessage = TempMessage & ChrW(tmpSerialData(e))
                        Else
                            TempMessage = TempMessage & " "
                        End If
                    Next
                    ' The offset 36 matches the width of the rebuilt fields when every time byte
                    ' is one digit.
                    TempMessage2 = fVXDatFiles.GetSubStringToEnd(i - 1, 36)      'Get rest of List line
                    fVXDatFiles.UpdateListLine(TempMessage & TempMessage2, i - 1)   'Update data file and the corresponding listbox line

                Case 255        'English String 1017
                    TempMessage = ""
                    For e As Integer = 0 To 15
                        If tmpSerialData(e) < 126 And tmpSerialData(e) >= 20 Then
                            TempMessage = TempMessage & ChrW(tmpSerialData(e))
                        Else
                            TempMessage = TempMessage & " "
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(TempMessage, 1017)       'Receiver name
                    ' Byte 16 is compared through its string form: '1' matches 1 and gives
                    ' 900Series, and any other value, including 0, gives 3000Series.
                    TempMessage = tmpSerialData(16).ToString
                    If TempMessage = 1 Then
                        fVXDatFiles.UpdateListLine("900Series", 1018)   'Series type
                    Else                                                'Anything other than a 1 is seen as a 3000 Series panel by default
                        fVXDatFiles.UpdateListLine("3000Series", 1018)  'Series type
                    End If
            End Select

            ' One step per block, so the bar reaches its maximum of 256 after block 255.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next

        ' Cleared after the last block so the next download starts from an empty bar and status.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()

    End Sub 'Download2200_254User

#End Region '"Serial Communication"

End Class
