' Converts the loaded data-file entries (fVXDatFiles) into 1024 fixed 32-byte records and uploads
' them to the module over VXSerialPort, with a per-character delay and a one-byte reply check for
' each frame. Each record is split into two 16-byte frames. Each frame carries a one-byte additive
' checksum and a 0x0D terminator, and is retried up to three times. The upload runs only when
' CheckMasterCode returns False. In "BLOCK" mode the current file is first saved and turned into a
' temporary file, and afterwards DataFileName is reopened, on success and on failure alike.
' Progress bar, status label and InfoStatus are reset on both exit paths.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Threading
Imports System.Globalization
Imports System.IO.Ports

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    '*****************************************************
    ' Variable
    '*****************************************************

    '*****************************************************
    ' Functions
    '*****************************************************
    ''
    '' Name:
    ''   Upload2200OPTION2
    ''
    '' Description:
    ''   Upload 2200 dat files data to the module
    ''
    '' Params:
    ''     UploadType as string
    ''
    Private Sub Upload2200OPTION2(ByVal UploadType As String)
        Dim UploadBuffer(0 To 17) As Byte   'transmit data buffer, first 16 bytes are data, last two bytes are CRC
        Dim TempInteger As Integer
        Dim TempByte As Byte
        Dim BlockNumberString As String = ""
        Dim BlockNumberString2 As String
        Dim FrameAccepted As Boolean
        Dim UploadError As Boolean
        Dim MasterCodeResult As Boolean
        Dim i, j, SerialSpeed As Integer
        Dim TempString2 As String = ""
        Dim PasswordControl As String = ""
        Dim RecordBytes As List(Of Byte)
        Dim CRCBuffer() As Byte
        Dim DataFileName As String
        UploadError = False
        RecordBytes = New List(Of Byte)
        FrameAccepted = False
        ' DataFileName is captured before any saving or temp-file creation, so the closing
        ' OpenRecent calls reopen the user's file rather than whatever the temp step loads.
        DataFileName = fVXDatFiles.DataFileName
        PasswordControl = "t"
        fVXSerial.SetSerialPort("LocalReceive")
        ' A True result aborts the upload before the serial timer, progress bar or any file state
        ' has been touched.
        MasterCodeResult = CheckMasterCode(PasswordControl)
        If MasterCodeResult Then
            Return
        End If
        serialTimer.Enabled = False
        Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' Maximum is 1025 while the bar is incremented once per record (1024 times), so a full run
        ' ends one step short of the maximum.
        ToolStripProgressBar1.Maximum = 1025    'part of lop that will be entered 1024 times
        If UploadType = "BLOCK" Then
            ' Block mode needs a saved file, because the data is re-saved and later reopened from
            ' DataFileName.
            If Trim(DataFileName) = "" Then
                MessageBox.Show(RM.GetString("PleaseSave", culture))
                Return
            End If
            updatedatList()
            UpdateView()
            SaveProcess()
            ToolStripBlockNumber.Text = ToolStripBlockNumber.Text
            CreateTempdatFile(ToolStripBlockNumber.Text)
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) & " (" & RM.GetString("BlockID", culture) & " " & (ToolStripBlockNumber.SelectedIndex + 1).ToString & ")"
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If

        UpdateView()
        For j = 0 To 1023
            ' Percentage is j/10.23 rounded to no decimals, e.g. j=512 gives 50.05, shown as
            ' "50%", and j=1023 gives "100%".
            ToolStripStatusLabel1.Text = " " + (j / 10.23).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) + "%"
            Me.Refresh()
            Select Case (j)
                Case 0 'this is the master data
                    'Title
                    BlockNumberString = Mid(fVXDatFiles(1008), 1, 16)
                    RecordBytes.Clear()
                    For i = 1 To BlockNumberString.Length
                        ' Title characters are sent as their character codes and padded with
                        ' spaces (0x20) up to 16 bytes, e.g. "LOBBY" gives 5 codes plus 11 spaces.
                        RecordBytes.Add(AscW(Mid(BlockNumberString, i, 1)))
                    Next

                    If (BlockNumberString.Length < 16) Then
                        For i = 1 To 16 - (BlockNumberString.Length)
                            RecordBytes.Add(&H20)
                        Next
                    End If

                    'Password
                    BlockNumberString = Trim(fVXDatFiles(1009))
                    For i = 1 To BlockNumberString.Length
                        ' Each password digit is sent as its numeric value 0–9, and any other
                        ' character as 0xFF. The field is then padded with 0xFF to six bytes, so
                        ' "12" becomes 1,2,FF,FF,FF,FF.
                        If Not (Mid(BlockNumberString, i, 1) Like "[0-9]") Then
                            RecordBytes.Add(&HFF)
                        Else
                            RecordBytes.Add(CInt(Mid(BlockNumberString, i, 1)))
                        End If
                    Next
                    If (BlockNumberString.Length < 6) Then
                        For i = 1 To 6 - (BlockNumberString.Length)
                            RecordBytes.Add(&HFF)
                        Next
                    End If


                    'device address

                    BlockNumberString = Trim(fVXDatFiles(1010))
                    If BlockNumberString = "Slave" Then
                        ' The address byte is 0 for "Slave" and 16 for anything else, plus the
                        ' numeric value of entry 1011, e.g. a non-slave with 3 gives 19.
                        TempInteger = 0
                    Else
                        TempInteger = 16
                    End If
                    TempInteger += CInt(Trim(fVXDatFiles(1011)))
                    RecordBytes.Add(TempInteger)

                    'language
                    BlockNumberString = Trim(fVXDatFiles(1012))
                    ' The language sets the high nibble and the output-filter mode adds the low
                    ' nibble, e.g. Spanish with Combined gives 32+2=34. An unmatched filter string
                    ' adds nothing.
                    Select Case BlockNumberString
                        Case "Italian"
                            TempInteger = 16
                        Case "Spanish"
                            TempInteger = 32
                        Case "Portugeuse"
                            TempInteger = 48
                        Case "French"
                            TempInteger = 64
                        Case "German"
                            TempInteger = 80
                        Case Else
                            TempInteger = 0 'English
                    End Select
                    'output filters
                    BlockNumberString = Trim(fVXDatFiles(1013))
                    Select Case BlockNumberString
                        Case "None"
                            TempInteger += 0
                        Case "Individual"
                            TempInteger += 1
                        Case "Combined"
                            TempInteger += 2
                    End Select
                    RecordBytes.Add(TempInteger)


                    BlockNumberString = Trim(fVXDatFiles(1014))
                    ' Entry 1014 follows the same rule as the password: digits as values, other
                    ' characters as 0xFF, padded with 0xFF to six bytes.
                    For i = 1 To BlockNumberString.Length
                        If Not (Mid(BlockNumberString, i, 1) Like "[0-9]") Then
                            RecordBytes.Add(&HFF)
                        Else
                            RecordBytes.Add(CInt(Mid(BlockNumberString, i, 1)))
                        End If
                    Next
                    If (BlockNumberString.Length < 6) Then
                        For i = 1 To 6 - (BlockNumberString.Length)
                            RecordBytes.Add(&HFF)
                        Next
                    End If

                    'time from standby to active
                    TempInteger = Trim(fVXDatFiles(1015))
                    RecordBytes.Add(TempInteger)

                    TempInteger = Trim(fVXDatFiles(1016))
                    RecordBytes.Add(TempInteger)

                Case 1 To 998

                    RecordBytes.Clear()

                    ' Record j (1–998) is built from data line j-1 by fixed columns: 4–9 start
                    ' address, 10–12 group, 13–14 gain, 15–20 short name, 21–36 name.
                    BlockNumberString = fVXDatFiles(j - 1)

                    BlockNumberString2 = Mid(BlockNumberString, 21, 16)

                    ' A blank name is flagged by sending 0xFF as its first byte. The remaining 15
                    ' name bytes are still the raw character codes, i.e. spaces.
                    If Trim(BlockNumberString2) = "" Then
                        RecordBytes.Add(&HFF)
                    Else
                        RecordBytes.Add(AscW(Mid(BlockNumberString2, 1, 1)))
                    End If

                    For i = 2 To 16
                        RecordBytes.Add(AscW(Mid(BlockNumberString2, i, 1)))
                    Next
                    'start address
                    BlockNumberString2 = Mid(BlockNumberString, 4, 6)

                    ' With letter removal on in block mode, every character above '9' (code 57)
                    ' becomes a space. The result is trimmed and right-padded back to six
                    ' characters, so "12A4" becomes "124" and then "124   ".
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked = True Then

                        For i = 1 To 6
                            If Asc(Mid(BlockNumberString2, i, 1)) > 57 Then
                                Mid(BlockNumberString2, i, 1) = " "
                            End If
                        Next
                        BlockNumberString2 = Trim(BlockNumberString2)
                        If BlockNumberString2.Length <> 6 Then
                            BlockNumberString2 = BlockNumberString2 + Space(6 - BlockNumberString2.Length)
                        End If
                    End If


                    For i = 1 To 6
                        ' Spaces become 0xFF. Characters above '9' are upper-cased and sent as
                        ' code minus 48, e.g. 'A' (65) gives 17. Digits are converted from the
                        ' one-character string to their value.
                        If Mid(BlockNumberString2, i, 1) = (" ") Then
                            RecordBytes.Add(&HFF)
                        Else
                            If Asc(Mid(BlockNumberString2, i, 1)) > 57 Then
                                Try
                                    TempString2 = Mid(BlockNumberString2, i, 1).ToUpper
                                Catch ex As Exception
                                    TempString2 = Mid(BlockNumberString2, i, 1)
                                End Try
                                RecordBytes.Add(Asc(TempString2) - 48)
                            Else
                                RecordBytes.Add(Mid(BlockNumberString2, i, 1))
                            End If
                        End If
                    Next

                    'group
                    Try

                        ' A blank, non-numeric or over-255 group is sent as 0xFF. The Try also
                        ' catches conversion failures of CInt.
                        BlockNumberString2 = Trim(Mid(BlockNumberString, 10, 3))
                        If BlockNumberString2 = "" Then
                            RecordBytes.Add(&HFF)
                        ElseIf CInt(BlockNumberString2) > 255 Then
                            RecordBytes.Add(&HFF)
                        Else
                            RecordBytes.Add(CInt(BlockNumberString2))
                        End If
                    Catch ex As Exception
                        RecordBytes.Add(&HFF)
                    End Try
                    'gain
                    BlockNumberString2 = Trim(Mid(BlockNumberString, 13, 2))
                    ' A blank gain defaults to 1. A non-blank gain is converted with CInt without
                    ' a guard.
                    If BlockNumberString2 = "" Then
                        RecordBytes.Add(&H1)
                    Else
                        RecordBytes.Add(CInt(BlockNumberString2))
                    End If


                    'short name
                    BlockNumberString2 = Mid(BlockNumberString, 15, 6)
                    For i = 1 To 6
                        ' Short-name spaces become 0xFF. Any other character goes through
                        ' string-to-byte conversion, so it has to be a digit.
                        If Mid(BlockNumberString2, i, 1) = (" ") Then
                            RecordBytes.Add(&HFF)
                        Else
                            RecordBytes.Add(Mid(BlockNumberString2, i, 1))
                        End If
                    Next
                    'not used

                    RecordBytes.Add(&HFF)
                    ' Two trailing 0xFF bytes bring the record to 16+6+1+1+6+2 = 32 bytes.
                    RecordBytes.Add(&HFF)

                Case 999
                    RecordBytes.Clear()
                    'Title
                    BlockNumberString = Mid(fVXDatFiles(1017), 1, 16)
                    RecordBytes.Clear()
                    ' The second title (entry 1017) is all 0xFF when blank, otherwise space-padded
                    ' like the first title. The loop from &H11 to &H20 then appends 16 more 0xFF
                    ' bytes.
                    If Trim(BlockNumberString) = "" Then
                        For i = 1 To 16
                            RecordBytes.Add(&HFF)
                        Next
                    Else
                        For i = 1 To BlockNumberString.Length
                            RecordBytes.Add(AscW(Mid(BlockNumberString, i, 1)))
                        Next


                        If (BlockNumberString.Length < 16) Then
                            For i = 1 To 16 - (BlockNumberString.Length)
                                RecordBytes.Add(&H20)
                            Next
                        End If
                    End If

                    For i = &H11 To &H20
                        RecordBytes.Add(&HFF)
                    Next

                Case 1000 To 1007
                    RecordBytes.Clear()
                    ' Records 1000–1007 and 1011–1023 carry no data and are sent as 32 bytes of
                    ' 0xFF.
                    For i = 0 To 31
                        RecordBytes.Add(&HFF)
                    Next
                Case 1008
                    RecordBytes.Clear()
                    BlockNumberString = Trim(fVXDatFiles(1018))
                    ' Record 1008 flags "900Series" with 1 in its first byte, and record 1010
                    ' flags "Main" the same way. Both are followed by 31 bytes of 0xFF.
                    If BlockNumberString = "900Series" Then
                        RecordBytes.Add(&H1)
                    Else
                        RecordBytes.Add(&H0)
                    End If
                    For i = 1 To 31
                        RecordBytes.Add(&HFF)
                    Next
                Case 1009
                    RecordBytes.Clear()
                    'output filters

                    TempInteger = Trim(fVXDatFiles(1019))
                    ' Record 1009 holds entry 1019 converted to a single numeric byte.
                    RecordBytes.Add(TempInteger)
                    For i = 1 To 31
                        RecordBytes.Add(&HFF)
                    Next
                Case 1010
                    RecordBytes.Clear()
                    BlockNumberString = Trim(fVXDatFiles(1020))
                    If BlockNumberString = "Main" Then
                        RecordBytes.Add(&H1)
                    Else
                        RecordBytes.Add(&H0)
                    End If
                    For i = 1 To 31
                        RecordBytes.Add(&HFF)
                    Next

                Case Else    'these blocks are reserved for the future
                    RecordBytes.Clear()
                    For i = 0 To 31
                        RecordBytes.Add(&HFF)
                    Next
            End Select


            ' Every record is 32 bytes, sent as two 16-byte frames at offsets 0 and 16. Every Case
            ' above must leave at least 32 bytes in RecordBytes, or the indexing below throws.
            For BlockOffset = 0 To &H1F Step 16
                ' Each 16-byte half is tried up to three times. The loop stops early on 'P'
                ' (accepted) or on any unexpected reply byte.
                For SendAttempts = 1 To 3
                    'After that, put checksum into UploadBuffer(16)
                    TempInteger = 0

                    For i = 0 To 15
                        UploadBuffer(i) = RecordBytes(i + BlockOffset)
                        ' The checksum is the plain sum of the 16 data bytes (at most 16×255 =
                        ' 4080). Only its lowest byte is sent, e.g. a sum of 0x0234 sends 0x34.
                        TempInteger += RecordBytes(i + BlockOffset)
                    Next
                    CRCBuffer = BitConverter.GetBytes(TempInteger)
                    UploadBuffer(16) = CRCBuffer(0)
                    UploadBuffer(17) = &HD  'Put terminating command

                    ' Stale input is discarded before sending, so the reply check below only sees
                    ' bytes that arrive after this frame.
                    Me.VXSerialPort.DiscardInBuffer()
                    For i = 0 To 17
                        Me.VXSerialPort.Write(UploadBuffer, i, 1)
                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") + " >>> " + UploadBuffer(i).ToString + vbNewLine
                        End If
                        UploadSpeed.Text = UploadSpeed.Text
                        ' UploadSpeed indices 0–9 select a gap of 1–10 ms between characters. Any
                        ' other selection falls back to 1 ms.
                        If UploadSpeed.SelectedIndex >= 0 And UploadSpeed.SelectedIndex <= 9 Then
                            SerialSpeed = UploadSpeed.SelectedIndex + 1
                        Else
                            SerialSpeed = 1
                        End If
                        ' Stopwatch.Frequency is ticks per second, so Frequency*0.001*SerialSpeed
                        ' is SerialSpeed milliseconds. The busy-wait pumps DoEvents to keep the
                        ' form responsive.
                        Dim timeout As Double = System.Diagnostics.Stopwatch.Frequency * 0.001 * SerialSpeed  'delay between each character
                        Dim sw As New System.Diagnostics.Stopwatch
                        sw.Restart()
                        Do Until sw.ElapsedTicks >= timeout
                            My.Application.DoEvents()
                        Loop
                        sw.Stop()
                    Next
                    ' The wait ends either when a reply byte is available or when
                    ' fVXSerial.SerialTimeout reaches zero. serialTimer runs only during this
                    ' wait.
                    fVXSerial.SerialTimeout = 20
                    serialTimer.Enabled = True
                    Do While fVXSerial.SerialTimeout > 0 And Me.VXSerialPort.BytesToRead = 0
                        My.Application.DoEvents()
                    Loop
                    serialTimer.Enabled = False
                    ' A nonzero SerialTimeout means a byte arrived. Only that first byte is
                    ' examined.
                    If fVXSerial.SerialTimeout <> 0 Then
                        'this is only because this is only evaluating one byte.  if used for better, I would need to cycle through multiple bytes
                        TempByte = Me.VXSerialPort.ReadByte

                        If Debug_EN Then
                            TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + TempByte.ToString + vbNewLine
                        End If
                        If TempByte = &H50 Then 'P
                            FrameAccepted = True
                            Exit For
                        ElseIf TempByte = &H46 Then 'F
                            ' 'F' (0x46) means the frame was rejected. After a one-second pause,
                            ' the same frame is resent if attempts remain.
                            FrameAccepted = False
                            Thread.Sleep(1000)
                        Else 'neither P or F
                            FrameAccepted = False
                            Exit For
                        End If
                    Else
                        FrameAccepted = False
                        ' On a timeout, the frame is also retried after one second.
                        Thread.Sleep(1000)
                    End If
                Next
                ' A half that fails after its attempts ends the record. The second half is not
                ' sent.
                If Not FrameAccepted Then Exit For
                'CHECK PASSWORD CODE
                Thread.Sleep(10)
            Next

            If Not FrameAccepted Then
                ' The failing record number j is shown in the error message. Then the same cleanup
                ' and file reopen as a successful run are done before leaving.
                MsgBox(RM.GetString("UploadError", culture) + "(" + j.ToString + ")")

                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                If UploadType = "BLOCK" Then
                    OpenRecent(DataFileName)
                End If
                UpdateView()
                Exit Sub
            End If
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1   ' Increment the value by 1.
        Next j
        ' After all 1024 records are accepted, the UI is reset, and in block mode the user's file
        ' is reopened in place of the temporary one.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        If UploadType = "BLOCK" Then
            OpenRecent(DataFileName)
        End If
        UpdateView()
    End Sub

End Class
