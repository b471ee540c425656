' Talks to the panel over VXSerialPort to download a logo bitmap, set the panel clock and read it
' back, and also keeps the user combo boxes scrolling and their apartment fields filled in. Each
' serial exchange switches fVXSerial to "LocalReceive", wakes the panel, then writes command bytes
' one at a time with short pauses that call DoEvents. Replies are awaited until enough bytes
' arrive or fVXSerial.SerialTimeout reaches zero, with serialTimer enabled only during that wait.
' The clock handlers switch the port back with "ResetReceive" on every exit path after the wake
' step. The combo handlers look names up in fVXDatFiles, the same records that updatedatList
' refreshes.
Option Explicit On

Imports System.Globalization
Imports System.Resources
Imports System.Threading
Imports System.Text
Imports System.Security.Cryptography

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    Private Sub mnuDownloadLogo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadLogo.Click
        ' The dialog is seeded with the current master code, firmware version and panel type, and
        ' its controls are read back after ShowDialog returns.
        Dim myMastercodeForm As New MasterCode(RM, culture, Me.MasterCode, firmwareVersion, PanelType)
        Dim worked As Boolean = False, MasterCodeFailed As Boolean
        Dim dataReceived As New List(Of Byte), validData As Boolean = False
        Dim inputString As String
        Dim sentMasterCode As String = ""
        Dim ledArray(8191) As Boolean

        DisableButtons()

        updatedatList()
        UpdateView()

        myMastercodeForm.ShowDialog()

        inputString = Trim(myMastercodeForm.TBMasterCode.Text)
        ' firmwareVersion and PanelType are taken from the dialog before the empty-code check, so
        ' they change even when the download is then abandoned.
        firmwareVersion = myMastercodeForm.CBFireware.SelectedIndex
        PanelType = myMastercodeForm.CBType.SelectedIndex

        ' An empty code aborts only while the code box is enabled; with the box disabled, an empty
        ' code continues and is stored as the master code.
        If Trim(inputString) = "" And myMastercodeForm.TBMasterCode.Enabled = True Then
            myMastercodeForm.Dispose()
            EnableButtons()
            Exit Sub
        End If

        myMastercodeForm.Dispose()

        Me.MasterCode = inputString
        Me.Refresh()

        Me.Cursor = Cursors.WaitCursor

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()

        'Send Poll Command in an attempt to get the panel's attention
        Wake4212(worked)
        If worked = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        ' The download runs at 19200 baud, and the three baud menu items are set so that only the
        ' 19200 item is checked.
        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200

        sentMasterCode = "f"

        fVXSerial.SetSerialPort("LocalReceive")
        ' CheckMasterCode is given the literal "f" held in sentMasterCode, not inputString; a True
        ' result means the check failed and nothing is downloaded.
        MasterCodeFailed = CheckMasterCode(sentMasterCode)
        If MasterCodeFailed = True Then
            EnableButtons()
            Exit Sub
        End If

        serialTimer.Enabled = False
        ' The timer is stopped and the code waits one second before the first block is expected.
        System.Threading.Thread.Sleep(1000)

        ToolStripProgressBar1.Value = 0
        ' The maximum of 64 equals the number of passes of the loop below (3973 to 4036
        ' inclusive), so the bar ends full just before being reset.
        ToolStripProgressBar1.Maximum = 64

        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()

        dataReceived.Clear()

        ' Each pass reads one 16-byte block. 64 blocks of 16 bytes give 1024 bytes, or 8192 bits,
        ' the same as the number of elements in ledArray(8191).
        For Cnt As Integer = 3973 To 4036
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            ' The wait ends when 16 bytes are buffered or fVXSerial.SerialTimeout, set to 20 just
            ' above, reaches zero. DoEvents keeps the form responsive during the wait.
            While (fVXSerial.SerialTimeout > 0 And (VXSerialPort.BytesToRead < 16))
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False

            ' A short block after the wait aborts the whole download, and none of the blocks
            ' received so far are passed on.
            If VXSerialPort.BytesToRead < 16 Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                EnableButtons()
                UpdateView()
                Exit Sub
            End If

            ' The percentage counts completed blocks out of 64. For example, Cnt 4005 gives 32 /
            ' 0.64 = 50, shown as " 50%". The last block shows 63 / 0.64 ≈ 98.4, printed as "
            ' 98%".
            ToolStripStatusLabel1.Text = " " & ((Cnt - 3973) / 0.64).ToString("F0", CultureInfo.InvariantCulture) & "%"

            For i As Integer = 0 To 15
                ' dataReceived is cleared only before the loop, so it grows by 16 bytes per block.
                ' After block Cnt it holds 16 × (Cnt − 3972) bytes, and that whole list is passed
                ' to Download4212Logo.
                dataReceived.Add(VXSerialPort.ReadByte)
            Next

            If Debug_EN Then
                TBDebug.Text &= DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & dataReceived(0).ToString & " "
                For i As Integer = 1 To 15
                    TBDebug.Text &= dataReceived(i).ToString & " "
                Next
                TBDebug.Text &= Chr(13) & Chr(10)
            End If

            ' The case range equals the loop range, so every block goes to Download4212Logo with
            ' its Cnt, the accumulated bytes and the shared ledArray.
            Select Case Cnt
                Case 3973 To 4036
                    Call Download4212Logo(Cnt, dataReceived, ledArray)

            End Select

            ToolStripProgressBar1.Value += 1
        Next

        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()

        EnableButtons()

        ' UpdateSystem runs only on the successful path, after the buttons are re-enabled.
        UpdateSystem()

    End Sub

    Private Sub CBCodeUser0_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBCodeUser0.MouseWheel, CBCodeUser9.MouseWheel, _
       CBCodeUser8.MouseWheel, CBCodeUser7.MouseWheel, CBCodeUser6.MouseWheel, CBCodeUser5.MouseWheel, CBCodeUser4.MouseWheel, CBCodeUser3.MouseWheel, CBCodeUser2.MouseWheel, _
       CBCodeUser1.MouseWheel
        ' The cast needs the runtime arguments to be HandledMouseEventArgs; setting Handled stops
        ' the combo box from changing its own selection, so the wheel scrolls the list instead.
        Dim mouseE As System.Windows.Forms.HandledMouseEventArgs = e

        mouseE.Handled = True

        ' A positive Delta (wheel up) moves the window up, but never below Value 1. Wheel down
        ' stops when Value + 9 reaches Maximum. With Maximum 100, Value 90 may step to 91, and 91
        ' stays, keeping ten rows within range.
        If e.Delta > 0 Then
            If VScrollBarCode.Value > 1 Then
                VScrollBarCode.Value -= 1
                Call ScrollCodes()
            End If
        Else
            If VScrollBarCode.Value + 9 < VScrollBarCode.Maximum Then
                VScrollBarCode.Value += 1
                Call ScrollCodes()
            End If
        End If
    End Sub

    Private Sub CBProxUser0_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBProxUser9.MouseWheel, CBProxUser8.MouseWheel, _
       CBProxUser7.MouseWheel, CBProxUser6.MouseWheel, CBProxUser5.MouseWheel, CBProxUser4.MouseWheel, CBProxUser3.MouseWheel, CBProxUser2.MouseWheel, CBProxUser1.MouseWheel, _
       CBProxUser0.MouseWheel
        ' Same wheel handling as the code-user boxes, but it drives VScrollBarProx and ScrollProx.
        Dim mouseE As System.Windows.Forms.HandledMouseEventArgs = e

        mouseE.Handled = True

        If e.Delta > 0 Then
            If VScrollBarProx.Value > 1 Then
                VScrollBarProx.Value -= 1
                Call ScrollProx()
            End If
        Else
            If VScrollBarProx.Value + 9 < VScrollBarProx.Maximum Then
                VScrollBarProx.Value += 1
                Call ScrollProx()
            End If
        End If
    End Sub

    Private Sub CBCodeUser0_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBProxUser2.SelectedIndexChanged, _
        CBProxUser0.SelectedIndexChanged, CBProxUser9.SelectedIndexChanged, CBProxUser8.SelectedIndexChanged, CBProxUser7.SelectedIndexChanged, _
        CBProxUser6.SelectedIndexChanged, CBProxUser5.SelectedIndexChanged, CBProxUser4.SelectedIndexChanged, CBProxUser3.SelectedIndexChanged, _
        CBProxUser1.SelectedIndexChanged, CBProxUser9.LostFocus, CBProxUser8.LostFocus, CBProxUser7.LostFocus, CBProxUser6.LostFocus, CBProxUser5.LostFocus, _
        CBProxUser4.LostFocus, CBProxUser3.LostFocus, CBProxUser2.LostFocus, CBProxUser1.LostFocus, CBProxUser0.LostFocus, CBCodeUser0.LostFocus, _
        CBCodeUser0.SelectedIndexChanged, CBCodeUser9.SelectedIndexChanged, CBCodeUser8.SelectedIndexChanged, CBCodeUser7.SelectedIndexChanged, CBCodeUser6.SelectedIndexChanged, _
        CBCodeUser4.SelectedIndexChanged, CBCodeUser9.LostFocus, CBCodeUser8.LostFocus, CBCodeUser6.LostFocus, _
        CBCodeUser4.LostFocus, CBCodeUser7.LostFocus, CBCodeUser3.SelectedIndexChanged, CBCodeUser1.LostFocus, _
        CBCodeUser5.LostFocus, CBCodeUser3.LostFocus, CBCodeUser5.SelectedIndexChanged, CBCodeUser2.SelectedIndexChanged, CBCodeUser2.LostFocus, _
        CBCodeUser1.SelectedIndexChanged

        ' One handler serves SelectedIndexChanged and LostFocus for all twenty code and prox
        ' boxes. The sender's Name gives the row 0–9 and whether the prox arrays are used, and
        ' every handled name has a case.
        Dim whichBox As Integer, isProx As Boolean = False

        Dim comboBoxName As String = DirectCast(sender, ComboBox).Name
        Select Case comboBoxName
            Case "CBCodeUser0"
                whichBox = 0
            Case "CBCodeUser1"
                whichBox = 1
            Case "CBCodeUser2"
                whichBox = 2
            Case "CBCodeUser3"
                whichBox = 3
            Case "CBCodeUser4"
                whichBox = 4
            Case "CBCodeUser5"
                whichBox = 5
            Case "CBCodeUser6"
                whichBox = 6
            Case "CBCodeUser7"
                whichBox = 7
            Case "CBCodeUser8"
                whichBox = 8
            Case "CBCodeUser9"
                whichBox = 9
            Case "CBProxUser0"
                whichBox = 0
                isProx = True
            Case "CBProxUser1"
                whichBox = 1
                isProx = True
            Case "CBProxUser2"
                whichBox = 2
                isProx = True
            Case "CBProxUser3"
                whichBox = 3
                isProx = True
            Case "CBProxUser4"
                whichBox = 4
                isProx = True
            Case "CBProxUser5"
                whichBox = 5
                isProx = True
            Case "CBProxUser6"
                whichBox = 6
                isProx = True
            Case "CBProxUser7"
                whichBox = 7
                isProx = True
            Case "CBProxUser8"
                whichBox = 8
                isProx = True
            Case "CBProxUser9"
                whichBox = 9
                isProx = True
        End Select

        If isProx = True Then
            Try
                Dim tmpTextHolder As String = ""

                ' A user shown as the localized "Trade" text has no record to look up, so the
                ' apartment box simply copies that text.
                If ProxUser(whichBox).Text = RM.GetString("Trade", culture) Then
                    ProxApt(whichBox).Text = RM.GetString("Trade", culture)
                Else
                    ' Searches the first 998 entries of fVXDatFiles for a record whose trimmed
                    ' characters 21–36 equal the selected name. The first match sets the apartment
                    ' to the trimmed characters 4–9. Blank name fields never match, and if nothing
                    ' matches the apartment text is left unchanged.
                    For i As Integer = 1 To 998
                        tmpTextHolder = fVXDatFiles(i - 1)
                        If Trim(Mid(tmpTextHolder, 21, 16)) = ProxUser(whichBox).Text And Trim(Mid(tmpTextHolder, 21, 16)) <> "" Then
                            ProxApt(whichBox).Text = Trim(Mid(tmpTextHolder, 4, 6))
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
        Else
            Try
                Dim tmpTextHolder As String = ""

                ' Same Trade check and record search as the prox branch, writing to CodeApt
                ' instead.
                If CodeUser(whichBox).Text = RM.GetString("Trade", culture) Then
                    CodeApt(whichBox).Text = RM.GetString("Trade", culture)
                Else
                    For i As Integer = 1 To 998
                        tmpTextHolder = fVXDatFiles(i - 1)
                        If Trim(Mid(tmpTextHolder, 21, 16)) = CodeUser(whichBox).Text And Trim(Mid(tmpTextHolder, 21, 16)) <> "" Then
                            CodeApt(whichBox).Text = Trim(Mid(tmpTextHolder, 4, 6))
                            Exit For
                        End If
                    Next
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Packs a two-character decimal string into one BCD value, with the first digit in the high
    ''' nibble and the second in the low nibble. For example, "59" gives 5 × 16 + 9 = 89, which is
    ''' &amp;H59. The untyped parameter and return go through late-bound conversion, so a non-digit
    ''' character throws.
    ''' </summary>
    Private Function ConvertToBCD(ByVal SentTwoDigits)
        Dim tmpDigit1 As Integer
        Dim tmpDigit2 As Integer

        tmpDigit1 = Mid(SentTwoDigits, 1, 1)
        tmpDigit2 = Mid(SentTwoDigits, 2, 1)

        ' A zero first digit skips the multiply, but 0 × 16 would also be 0, so the result is the
        ' same either way.
        If tmpDigit1 Then
            tmpDigit1 = tmpDigit1 * 16
        End If

        ConvertToBCD = tmpDigit1 + tmpDigit2
    End Function

    Private Sub BuSetTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuSetTime.Click
        Dim tmpDate As DateTime
        ' The format yields six two-digit fields in the order seconds, minutes, hours, day, month,
        ' year; these are the order of bytes 0–5 sent below.
        Dim tmpFormat As String = "ssmmHHddMMyy"
        Dim formatDateTime As String
        Dim BCDByteArray() As Byte
        Dim sendBytes(8) As Byte
        Dim sendCount As Integer
        Dim worked As Boolean = False
        Dim byteRead As Byte
        Dim tmpSendWorked As Boolean
        Dim breakCounter As Integer
        Dim cnt As Integer
        Dim myWatch As System.Diagnostics.Stopwatch
        Dim waitTime As Double

        Me.Cursor = Cursors.WaitCursor
        fVXSerial.SetSerialPort("LocalReceive")

        'Set Time & Date 4212
        For breakCounter = 0 To 2
            worked = SendWake("!")
            If worked = True Then
                Exit For
            End If
            System.Threading.Thread.Sleep(3000)
        Next

        If worked = False Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        waitTime = 1
        myWatch = New System.Diagnostics.Stopwatch
        myWatch.Restart()
        While (myWatch.ElapsedMilliseconds < waitTime)
            My.Application.DoEvents()
        End While
        myWatch.Stop()

        ' First the handler sends a three-byte command: a fixed code, the door number
        ' (SelectedIndex + 1) and &HD. The time packet follows after a 100 ms pause.
        sendBytes(0) = &H54
        sendBytes(1) = CByte(CBDoorNo4212.SelectedIndex + 1)
        sendBytes(2) = &HD

        VXSerialPort.DiscardInBuffer()
        For sendCount = 0 To 2
            VXSerialPort.Write(sendBytes, sendCount, 1)
            If debug_en Then
                TBDebug.Text &= DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & sendBytes(sendCount).ToString & Chr(13) & Chr(10)
            End If
            waitTime = 1
            myWatch = New System.Diagnostics.Stopwatch
            myWatch.Restart()
            While (myWatch.ElapsedMilliseconds < waitTime)
                My.Application.DoEvents()
            End While
            myWatch.Stop()
        Next

        waitTime = 100
        myWatch = New System.Diagnostics.Stopwatch
        myWatch.Restart()
        While (myWatch.ElapsedMilliseconds < waitTime)
            My.Application.DoEvents()
        End While
        myWatch.Stop()

        ' The clock is read only after the command and its pause, so the time sent is as late as
        ' possible.
        tmpDate = DateTime.Now
        formatDateTime = tmpDate.ToString(tmpFormat)

        sendBytes(0) = CByte(ConvertToBCD(Mid(formatDateTime, 1, 2)))
        sendBytes(1) = CByte(ConvertToBCD(Mid(formatDateTime, 3, 2)))
        sendBytes(2) = CByte(ConvertToBCD(Mid(formatDateTime, 5, 2)))
        sendBytes(3) = CByte(ConvertToBCD(Mid(formatDateTime, 7, 2)))
        sendBytes(4) = CByte(ConvertToBCD(Mid(formatDateTime, 9, 2)))
        sendBytes(5) = CByte(ConvertToBCD(Mid(formatDateTime, 11, 2)))

        Dim checkSum As Integer
        ' The checksum is the sum of the six BCD bytes, and byte 0 of its little-endian
        ' BitConverter form is the low byte, which is sent. For example, 12:34:56 on 15/06/24
        ' gives &H56+&H34+&H12+&H15+&H06+&H24 = 219 (&HDB). sendBytes has nine slots, but only 0–7
        ' go out.
        checkSum = CInt(sendBytes(0)) + sendBytes(1) + sendBytes(2) + sendBytes(3) + sendBytes(4) + sendBytes(5)
        BCDByteArray = BitConverter.GetBytes(checkSum)

        sendBytes(6) = BCDByteArray(0)
        sendBytes(7) = &HD

        ' The packet is sent up to three times. A reply of &H50 is success and stops the loop;
        ' &H46, or no reply within the timeout, waits one second and resends; any other byte gives
        ' up at once.
        For cnt = 1 To 3
            VXSerialPort.DiscardInBuffer()
            For sendCount = 0 To 7
                VXSerialPort.Write(sendBytes, sendCount, 1)
                If debug_en Then
                    TBDebug.Text &= DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & sendBytes(sendCount).ToString & Chr(13) & Chr(10)
                End If
                waitTime = 1
                myWatch = New System.Diagnostics.Stopwatch
                myWatch.Restart()
                While (myWatch.ElapsedMilliseconds < waitTime)
                    My.Application.DoEvents()
                End While
                myWatch.Stop()
            Next

            fVXSerial.SerialTimeout = 3
            serialTimer.Enabled = True
            While (fVXSerial.SerialTimeout > 0 And (VXSerialPort.BytesToRead = 0))
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False

            ' A zero timeout means no byte arrived in the wait, which counts as a failed attempt
            ' rather than an error exit.
            If fVXSerial.SerialTimeout = 0 Then
                tmpSendWorked = False
                waitTime = 1000
                myWatch = New System.Diagnostics.Stopwatch
                myWatch.Restart()
                While (myWatch.ElapsedMilliseconds < waitTime)
                    My.Application.DoEvents()
                End While
                myWatch.Stop()
            Else
                byteRead = VXSerialPort.ReadByte
                If Debug_EN = True Then
                    TBDebug.Text &= DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & byteRead.ToString & Chr(13) & Chr(10)
                End If
                If byteRead = &H50 Then
                    tmpSendWorked = True
                    MessageBox.Show(RM.GetString("DeviceSetTimeDate", culture))
                    Exit For
                ElseIf byteRead = &H46 Then
                    tmpSendWorked = False
                    waitTime = 1000
                    myWatch = New System.Diagnostics.Stopwatch
                    myWatch.Restart()
                    While (myWatch.ElapsedMilliseconds < waitTime)
                        My.Application.DoEvents()
                    End While
                    myWatch.Stop()
                Else
                    tmpSendWorked = False
                    Exit For
                End If
            End If
        Next

        ' There is a fixed 2-second pause before the port goes back to "ResetReceive", whatever
        ' the outcome.
        waitTime = 2000
        myWatch = New System.Diagnostics.Stopwatch
        myWatch.Restart()
        While (myWatch.ElapsedMilliseconds < waitTime)
            My.Application.DoEvents()
        End While
        myWatch.Stop()

        fVXSerial.SetSerialPort("ResetReceive")

        Me.Cursor = Cursors.Default

        ' tmpSendWorked starts False, so three unanswered or &H46 attempts end here with the error
        ' message.
        If tmpSendWorked = False Then
            MessageBox.Show(RM.GetString("ErrorDeviceTimeDate", culture))
        End If

    End Sub

    Private Sub BuCheckTime_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuCheckTime.Click
        Dim chrArray(2) As Byte
        Dim breakCounter As Integer
        Dim worked As Boolean = False
        Dim waitTime As Double
        Dim myWatch As System.Diagnostics.Stopwatch
        Dim cnt As Integer
        Dim RXChars As New List(Of Byte)
        Dim ReturnValue As String
        Dim firstPart As String
        Dim secondPart As String

        ' Index 1 is filled in later with the door number, giving a three-byte request: a fixed
        ' code, the door number and &HD.
        chrArray(0) = &H74
        chrArray(2) = &HD

        Me.Cursor = Cursors.WaitCursor
        fVXSerial.SetSerialPort("LocalReceive")
        ' Uses the same three-try wake, with 3 s between tries, and the same early exit as
        ' BuSetTime_Click.
        For breakCounter = 0 To 2
            worked = SendWake("!")
            If worked = True Then
                Exit For
            End If
            System.Threading.Thread.Sleep(3000)
        Next

        If worked = False Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        waitTime = 1
        myWatch = New System.Diagnostics.Stopwatch
        myWatch.Restart()
        While (myWatch.ElapsedMilliseconds < waitTime)
            My.Application.DoEvents()
        End While
        myWatch.Stop()

        VXSerialPort.DiscardInBuffer()
        chrArray(1) = CByte(CBDoorNo4212.SelectedIndex + 1)
        Try
            For cnt = 0 To 2
                VXSerialPort.Write(chrArray, cnt, 1)
                If debug_en Then
                    TBDebug.Text &= DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & chrArray(cnt).ToString & Chr(13) & Chr(10)
                End If
                waitTime = 1
                myWatch = New System.Diagnostics.Stopwatch
                myWatch.Restart()
                While (myWatch.ElapsedMilliseconds < waitTime)
                    My.Application.DoEvents()
                End While
                myWatch.Stop()
            Next

            ' The reply is not polled byte by byte. The handler waits a fixed 200 ms and then
            ' drains whatever is buffered at that moment, so bytes arriving later are not read.
            waitTime = 200
            myWatch = New System.Diagnostics.Stopwatch
            myWatch.Restart()
            While (myWatch.ElapsedMilliseconds < waitTime)
                My.Application.DoEvents()
            End While
            myWatch.Stop()

            If VXSerialPort.BytesToRead > 0 Then

                RXChars.Clear()

                For cnt = 0 To VXSerialPort.BytesToRead - 1
                    RXChars.Add(VXSerialPort.ReadByte)
                Next
            End If

            If Debug_EN = True Then
                ' With no reply, RXChars is empty and RXChars(0) throws. The Catch below swallows
                ' it, and the count check after it reports the error.
                TBDebug.Text &= DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & RXChars(0).ToString & " "
                For cnt = 1 To RXChars.Count - 1
                    TBDebug.Text &= RXChars(cnt).ToString & " "
                Next
                TBDebug.Text &= Chr(13) & Chr(10)
            End If
        Catch ex As Exception
        End Try

        ' At least 8 bytes are needed because indices 2–7 are used: 4, 3 and 2 form the time, and
        ' 5, 6 and 7 form the date.
        If RXChars.Count < 8 Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MessageBox.Show(RM.GetString("ErrorDeviceTimeDate", culture))
        Else
            ' Each byte becomes its decimal text, and one-character values get a leading zero. For
            ' example, byte 7 becomes "07", so the date reads "RX5/RX6/RX7".
            firstPart = RXChars(5)
            If firstPart.Length = 2 Then
                ReturnValue = firstPart & "/"
            Else
                ReturnValue = "0" & firstPart & "/"
            End If

            firstPart = RXChars(6)
            If firstPart.Length = 2 Then
                ReturnValue = ReturnValue & firstPart & "/"
            Else
                ReturnValue = ReturnValue & "0" & firstPart & "/"
            End If

            firstPart = RXChars(7)
            If firstPart.Length = 2 Then
                ReturnValue = ReturnValue & firstPart
            Else
                ReturnValue = ReturnValue & "0" & firstPart
            End If

            secondPart = ReturnValue

            ' The time is built the same way in the order RX4:RX3:RX2. The result is then moved
            ' into firstPart so that the message shows the time before the date.
            firstPart = RXChars(4)
            If firstPart.Length = 2 Then
                ReturnValue = firstPart & ":"
            Else
                ReturnValue = "0" & firstPart & ":"
            End If

            firstPart = RXChars(3)
            If firstPart.Length = 2 Then
                ReturnValue = ReturnValue & firstPart & ":"
            Else
                ReturnValue = ReturnValue & "0" & firstPart & ":"
            End If

            firstPart = RXChars(2)
            If firstPart.Length = 2 Then
                ReturnValue = ReturnValue & firstPart
            Else
                ReturnValue = ReturnValue & "0" & firstPart
            End If

            firstPart = ReturnValue

            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MessageBox.Show(RM.GetString("DeviceTimeDate", culture) & " " & firstPart & " " & secondPart)

        End If
    End Sub

    Private Sub CBSecurityLevel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBSecurityLevel.Click
        ' Clicking the security level box reloads the data list through updatedatList.
        Call updatedatList()
    End Sub

End Class
