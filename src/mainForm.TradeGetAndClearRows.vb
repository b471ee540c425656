' Reads a trade start or end time from the device over VXSerialPort, and rebuilds fixed-width
' proximity and code records in fVXDatFiles after rows are cleared. Both trade handlers run the
' same exchange. They switch fVXSerial to "LocalReceive" and wake the device with SendWake, then
' pause and purge the input buffer. Next they send a three-byte command one byte per second and
' read whatever arrived, taking bytes 4, 3 and 2 as hour, minute and second. The two clear
' handlers blank one row's controls, or all ten after confirmation, then re-encode every row and
' call UpdateView.
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Globalization

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

#Region "Variables"

    'Objects from 1st form

    ' Objetos propios 


#End Region

#Region "Buttons_procedure"

    ''' <summary>
    ''' Sends the command 's', the door number and a carriage return, and shows the returned time.
    ''' The door byte is the combo index plus one, so index 2 sends 3. The three handled exits
    ''' (failed wake, short reply, success) each put the port back to "ResetReceive" and restore the
    ''' cursor.
    ''' </summary>
    Private Sub BuGetTradeStart_Click(sender As System.Object, e As System.EventArgs) Handles BuGetTradeStart.Click
        Dim out(2) As Byte
        out(0) = Asc("s")
        out(2) = &HD
        Dim sendOk As Boolean
        Dim inList As New List(Of Byte)
        Dim myHour As String
        Dim myMinute As String
        Dim myDoor, waitTime As Double
        Dim myStopWatch As Stopwatch
        Dim myStr As String
        Dim myDateStr As String
        Dim cc, j As Integer
        Dim myException As Exception
        Dim InitOK As Boolean

        TradeStartTime.Text = ""
        sendOk = False
        Me.Cursor = Cursors.WaitCursor

        'Set SerialPort to LocalRecieve, beacuse the if case is initiated by the computer and not an answer or notification from the device
        fVXSerial.SetSerialPort("LocalReceive")
        ' The result of this first wake is ignored; only the checked attempts in the loop below
        ' decide whether to go on.
        SendWake("!")

        'Wake device
        InitOK = False

        ' There are up to three wake attempts. Thread.Sleep blocks the UI thread for 3 s after
        ' each failure, the last one included, so a silent device costs about 9 s before the error
        ' message.
        For j = 0 To 2


            InitOK = SendWake("!")

            If (InitOK = True) Then
                Exit For
            End If

            Thread.Sleep(3000)
        Next

        ' Only this exit calls EnableButtons; the short-reply exit further down does not.
        If (InitOK = False) Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        'Provide clean line
        waitTime = 1000
        myStopWatch = New Stopwatch
        myStopWatch.Restart()
        ' This busy-waits one second while pumping messages. The form stays responsive, but other
        ' handlers can run during the wait.
        Do While (Not (myStopWatch.ElapsedMilliseconds() >= waitTime))
            Application.DoEvents()
        Loop
        myStopWatch.Stop()
        ' The buffer is purged so the reply read later holds only bytes sent after the command,
        ' not wake traffic.
        VXSerialPort.DiscardInBuffer()

        'Tell device what doro we want
        out(1) = CBDoorNo4212.SelectedIndex + 1


        Try
            For cc = 0 To 2
                ' Each byte is written alone, followed by a 1 s pause, so the three-byte command
                ' takes about 3 s to send. myDoor is only that delay length.
                VXSerialPort.Write(out, cc, 1)
                If (Debug_EN = True) Then
                    TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & out(cc).ToString & vbNewLine
                End If

                myDoor = 1000

                myStopWatch = New Stopwatch
                myStopWatch.Restart()

                Do While (Not (myStopWatch.ElapsedMilliseconds() >= myDoor))
                    Application.DoEvents()
                Loop
                myStopWatch.Stop()
            Next


            ' The device gets 200 ms after the last command byte before the input buffer is
            ' sampled once.
            waitTime = 200
            myStopWatch = New Stopwatch
            myStopWatch.Restart()
            Do While (Not (myStopWatch.ElapsedMilliseconds() >= waitTime))
                Application.DoEvents()
            Loop
            myStopWatch.Stop()

            If (VXSerialPort.BytesToRead > 0) Then

                inList.Clear()

                ' BytesToRead is evaluated once when the loop starts, so bytes that arrive while
                ' reading stay in the port buffer.
                For cc = 0 To VXSerialPort.BytesToRead - 1
                    inList.Add(VXSerialPort.ReadByte)
                Next

                If (Debug_EN = True) Then
                    ' The debug log lists the received bytes as decimal values separated by spaces
                    ' after the "<<<" marker.
                    TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & inList(0).ToString & " "

                    For j = 1 To inList.Count - 1
                        TBDebug.Text = TBDebug.Text & inList(j).ToString & " "
                    Next

                    TBDebug.Text = TBDebug.Text & vbNewLine

                End If
            End If
        Catch myException
        End Try

        ' Indices 2 to 4 are read below, so at least five bytes are required. A timeout or an
        ' exception swallowed by the Catch above leaves inList short and lands here.
        If (inList.Count < 5) Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MessageBox.Show(RM.GetString("ErrorDeviceTrade", culture))
            Exit Sub
        End If

        ' Assigning a Byte to a String gives its decimal text, and single digits get a leading
        ' zero. Example: bytes 2, 3, 4 = 5, 7, 14 give "14:07:05".
        myHour = inList.Item(4)
        If (myHour.Length = 2) Then
            myDateStr = myHour + ":"
        Else
            myDateStr = "0" + myHour + ":"
        End If
        myMinute = inList.Item(3)
        If (myMinute.Length = 2) Then
            myDateStr = myDateStr + myMinute + ":"
        Else
            myDateStr = myDateStr + "0" + myMinute + ":"
        End If

        myStr = inList.Item(2)
        If (myStr.Length = 2) Then
            myDateStr = myDateStr + myStr
        Else
            myDateStr = myDateStr + "0" + myStr
        End If

        Try
            ' Only the time part matters, so the date is fixed at 1800-01-01. Values that are no
            ' valid time throw, and the exception is swallowed: the control keeps its cleared text
            ' while the message still shows the formatted string.
            TradeStartTime.Value = New Date(1800, 1, 1, inList.Item(4), inList.Item(3), inList.Item(2))
        Catch myException
        End Try

        ' Normal receive handling is restored before the modal message box is shown.
        fVXSerial.SetSerialPort("ResetReceive")

        Me.Cursor = Cursors.Default
        MessageBox.Show(RM.GetString("DeviceTradeStart", culture) + " " + myDateStr)

    End Sub

    ''' <summary>
    ''' Mirrors BuGetTradeStart_Click step for step. It differs only in the command byte 'q', the
    ''' target TradeEndTime and the message key, so any change to the exchange must be made in both
    ''' handlers.
    ''' </summary>
    Private Sub BuGetTradeEnd_Click(sender As System.Object, e As System.EventArgs) Handles BuGetTradeEnd.Click
        Dim out(2) As Byte
        out(0) = Asc("q")
        out(2) = &HD
        Dim sendOk As Boolean
        Dim inList As New List(Of Byte)
        Dim myHour As String
        Dim myMinute As String
        Dim myDoor, waitTime As Double
        Dim myStopWatch As Stopwatch
        Dim myStr As String
        Dim myDateStr As String
        Dim cc, j As Integer
        Dim myException As Exception
        Dim InitOK As Boolean

        TradeEndTime.Text = ""
        sendOk = False
        Me.Cursor = Cursors.WaitCursor

        'Set SerialPort to LocalRecieve, beacuse the if case is initiated by the computer and not an answer or notification from the device
        fVXSerial.SetSerialPort("LocalReceive")
        SendWake("!")

        'Wake device
        InitOK = False

        For j = 0 To 2


            InitOK = SendWake("!")

            If (InitOK = True) Then
                Exit For
            End If

            ' As in the start handler, a failed last attempt still sleeps 3 s before giving up.
            Thread.Sleep(3000)
        Next

        If (InitOK = False) Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        'Provide clean line
        waitTime = 1000
        myStopWatch = New Stopwatch
        myStopWatch.Restart()
        Do While (Not (myStopWatch.ElapsedMilliseconds() >= waitTime))
            Application.DoEvents()
        Loop
        myStopWatch.Stop()
        ' Bytes received during the wake and the pause are dropped, so the reply is parsed from
        ' the command's answer alone.
        VXSerialPort.DiscardInBuffer()

        'Tell device what doro we want
        out(1) = CBDoorNo4212.SelectedIndex + 1


        Try
            For cc = 0 To 2
                VXSerialPort.Write(out, cc, 1)
                If (Debug_EN = True) Then
                    TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & out(cc).ToString & vbNewLine
                End If

                myDoor = 1000

                myStopWatch = New Stopwatch
                myStopWatch.Restart()

                Do While (Not (myStopWatch.ElapsedMilliseconds() >= myDoor))
                    Application.DoEvents()
                Loop
                myStopWatch.Stop()
            Next


            waitTime = 200
            myStopWatch = New Stopwatch
            myStopWatch.Restart()
            Do While (Not (myStopWatch.ElapsedMilliseconds() >= waitTime))
                Application.DoEvents()
            Loop
            myStopWatch.Stop()

            If (VXSerialPort.BytesToRead > 0) Then

                inList.Clear()

                ' The loop bound is fixed at entry; late bytes remain unread until the next
                ' DiscardInBuffer.
                For cc = 0 To VXSerialPort.BytesToRead - 1
                    inList.Add(VXSerialPort.ReadByte)
                Next

                If (Debug_EN = True) Then
                    TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & inList(0).ToString & " "

                    For j = 1 To inList.Count - 1
                        TBDebug.Text = TBDebug.Text & inList(j).ToString & " "
                    Next

                    TBDebug.Text = TBDebug.Text & vbNewLine

                End If
            End If
        Catch myException
        End Try

        ' Fewer than five bytes, from silence or a swallowed write or read error, gives the error
        ' message without EnableButtons.
        If (inList.Count < 5) Then
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            MessageBox.Show(RM.GetString("ErrorDeviceTrade", culture))
            Exit Sub
        End If

        ' Hour, minute and second come from bytes 4, 3 and 2 in that order, padded to two digits
        ' as in the start handler.
        myHour = inList.Item(4)
        If (myHour.Length = 2) Then
            myDateStr = myHour + ":"
        Else
            myDateStr = "0" + myHour + ":"
        End If
        myMinute = inList.Item(3)
        If (myMinute.Length = 2) Then
            myDateStr = myDateStr + myMinute + ":"
        Else
            myDateStr = myDateStr + "0" + myMinute + ":"
        End If

        myStr = inList.Item(2)
        If (myStr.Length = 2) Then
            myDateStr = myDateStr + myStr
        Else
            myDateStr = myDateStr + "0" + myStr
        End If

        Try
            ' An invalid hour, minute or second throws here and is ignored, leaving TradeEndTime
            ' empty.
            TradeEndTime.Value = New Date(1800, 1, 1, inList.Item(4), inList.Item(3), inList.Item(2))
        Catch myException
        End Try

        fVXSerial.SetSerialPort("ResetReceive")

        Me.Cursor = Cursors.Default
        MessageBox.Show(RM.GetString("DeviceTradeEnd", culture) + " " + myDateStr)

    End Sub

    ''' <summary>
    ''' One handler serves eleven buttons: names 0 to 9 clear that row, and 10 clears all ten after
    ''' a Yes. Afterwards every row with a non-blank ProxID is re-encoded. Each becomes a record at
    ''' index ID-1+5000: ID in 4 chars, user in 3, upper code in 8, lower code in 8, enable flag in
    ''' 1, access code in 6, then optionally 20 chars of user text.
    ''' </summary>
    Private Sub BuClearProx0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuClearProx0.Click, _
                        BuClearProx1.Click, _
                        BuClearProx2.Click, _
                        BuClearProx3.Click, _
                        BuClearProx4.Click, _
                        BuClearProx5.Click, _
                        BuClearProx6.Click, _
                        BuClearProx7.Click, _
                        BuClearProx8.Click, _
                        BuClearProx9.Click, _
                        BuClearProx10.Click

        Dim k, j As Integer
        Dim tmpStr As String = ""
        Dim tmpStr1 As String
        Dim len As Integer
        Dim Index As Integer
        ' OffSet is the base index of proximity records and CodeOffSet the base of code records.
        ' CodeOffSet equals the OffSet used by BuCodeClear0_Click, so the two handlers address the
        ' same code records.
        Dim OffSet As Integer = 5000
        Dim CodeOffSet As Integer = 1300
        Dim lineNo As Integer = 0
        Dim tmpStr3 As String = ""

        Me.Cursor = Cursors.WaitCursor
        Select Case DirectCast(sender, System.Windows.Forms.Button).Name
            Case "BuClearProx0" : Index = 0
            Case "BuClearProx1" : Index = 1
            Case "BuClearProx2" : Index = 2
            Case "BuClearProx3" : Index = 3
            Case "BuClearProx4" : Index = 4
            Case "BuClearProx5" : Index = 5
            Case "BuClearProx6" : Index = 6
            Case "BuClearProx7" : Index = 7
            Case "BuClearProx8" : Index = 8
            Case "BuClearProx9" : Index = 9
            Case "BuClearProx10" : Index = 10
        End Select
        If (Index = 10) Then
            ' No leaves everything untouched. Yes clears all rows, but the rebuild below still
            ' runs for each row either way.
            Select Case MessageBox.Show(RM.GetString("DeleteAllTen", culture), RM.GetString("Delete", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    For k = 0 To 9

                        ProxUser(k).Text = ""
                        ProxUser(k).SelectedIndex = -1
                        ProxUserText(k).Text = ""
                        ProxCodeU(k).Text = ""
                        ProxCodeL(k).Text = ""
                        ProxEnable(k).Checked = False

                        ' The access code is cleared only when its control is enabled; a disabled
                        ' one keeps its text and is written back unchanged.
                        If (ProxAccessCode(k).Enabled = True) Then
                            ProxAccessCode(k).Text = ""
                        End If

                    Next
                Case DialogResult.No
                    Me.Cursor = Cursors.Default
                    Exit Sub
            End Select
        Else
            ProxUser(Index).Text = ""
            ProxUser(Index).SelectedIndex = -1
            ProxUserText(Index).Text = ""
            ProxCodeU(Index).Text = ""
            ProxCodeL(Index).Text = ""
            ProxEnable(Index).Checked = False
            If (ProxAccessCode(Index).Enabled = True) Then
                ProxAccessCode(Index).Text = ""
            End If
        End If
        tmpStr = ""
        Try
            For k = 0 To 9
                tmpStr1 = Trim(ProxID(k).Text)
                ' Rows with a blank ID are skipped, so their records are not rewritten.
                If (tmpStr1 = "") Then
                    Continue For
                End If
                len = tmpStr1.Length
                len = 4 - len
                ' Example: ID "12" gives lineNo 5011 and the prefix "12  ". A non-numeric ID makes
                ' CInt throw, which ends the loop in the Catch.
                lineNo = CInt(tmpStr1) - 1 + OffSet
                tmpStr = tmpStr1 & Space(len)

                tmpStr1 = ""
                ' For the 3-char user field, a blank user with both codes blank writes spaces. A
                ' blank user with a code present keeps the stored chars 5 to 7 of the existing
                ' record.
                If (Trim(ProxUser(k).Text) = "") Then
                    If (Trim(ProxCodeL(k).Text) = "" And Trim(ProxCodeU(k).Text) = "") Then
                        tmpStr1 = "   " 'Clear
                    Else
                        tmpStr1 = Mid(fVXDatFiles(lineNo), 6 - 1, 3)
                    End If
                    tmpStr = tmpStr & tmpStr1
                Else
                    ' Index 0 of the user list stands for "TTT". Otherwise the first 998 records
                    ' are scanned for one whose chars 21 to 36 match the user name and whose chars
                    ' 4 to 9 are not blank, and its chars 1 to 3 are used. With no match the field
                    ' stays three spaces.
                    If (ProxUser(k).SelectedIndex = 0) Then 'Temp user
                        tmpStr1 = "TTT"
                    Else
                        'Search User to obtain Pin
                        For j = 1 To 998
                            tmpStr3 = fVXDatFiles(j - 1)
                            If (Trim(Mid(tmpStr3, 21, 16)) = ProxUser(k).Text And Trim(Mid(tmpStr3, 4, 6)) <> "") Then
                                tmpStr1 = Trim(Mid(tmpStr3, 1, 3))
                                Exit For
                            End If
                        Next
                    End If

                    len = tmpStr1.Length
                    len = 3 - len
                    tmpStr = tmpStr & tmpStr1 & Space(len)
                End If

                ' The codes are padded to 8 chars each. Text longer than 8 gives Space a negative
                ' count, which throws and ends the rebuild in the Catch.
                tmpStr1 = ProxCodeU(k).Text
                len = tmpStr1.Length
                len = 8 - len
                tmpStr = tmpStr & tmpStr1 & Space(len)

                tmpStr1 = ProxCodeL(k).Text
                len = tmpStr1.Length
                len = 8 - len
                tmpStr = tmpStr & tmpStr1 & Space(len)

                'Enable
                If (ProxEnable(k).Checked = True) Then
                    tmpStr1 = "1"
                    ' When element 1043 trims to "1", the enable flag is also mirrored into the
                    ' matching code record at ID-1+1300. The flag goes to char 14 and the user
                    ' field is copied from chars 5 to 7 of this record; ID 12 updates record 1311.
                    If (Trim(fVXDatFiles(1043)) = "1") Then
                        tmpStr3 = fVXDatFiles(lineNo - OffSet + CodeOffSet)
                        Mid(tmpStr3, 14, 1) = "1"
                        Mid(tmpStr3, 5, 3) = Mid(tmpStr, 5, 3)
                        fVXDatFiles.UpdateListLine(tmpStr3, lineNo - OffSet + CodeOffSet)
                    End If
                Else
                    tmpStr1 = "0"
                    ' This is the same mirroring as above, but it writes "0" as the code record's
                    ' enable flag.
                    If (Trim(fVXDatFiles(1043)) = "1") Then
                        tmpStr3 = fVXDatFiles(lineNo - OffSet + CodeOffSet)
                        Mid(tmpStr3, 14, 1) = "0"
                        Mid(tmpStr3, 5, 3) = Mid(tmpStr, 5, 3)
                        fVXDatFiles.UpdateListLine(tmpStr3, lineNo - OffSet + CodeOffSet)
                    End If
                End If
                tmpStr = tmpStr & tmpStr1

                'Access code
                tmpStr1 = ProxAccessCode(k).Text
                ' The access code is padded to 6 chars, closing the 30-char core of the record.
                len = tmpStr1.Length
                len = 6 - len
                tmpStr = tmpStr & tmpStr1 & Space(len)
                ' The 4283 and 4384 keep the user text after it, as updatedatList writes it.
                If mnu4283.Checked Or mnu4384.Checked Then tmpStr = tmpStr & ProxUserText(k).Text & Space(20 - ProxUserText(k).Text.Length)

                'update array file
                fVXDatFiles.UpdateListLine(tmpStr, lineNo)

                ' The buffer is reset so the next row starts its record from the ID.
                tmpStr = ""
            Next
        Catch ex As Exception
            ' The placeholder goes to the last lineNo computed. If CInt itself failed, that is
            ' still the previous row's index, or 0 on the first row. Rows after the failing one
            ' are not rewritten.
            tmpStr = "    ERROR                           "
            fVXDatFiles.UpdateListLine(tmpStr, lineNo)
            tmpStr = ""
        End Try
        ' UpdateView runs whether or not the rebuild failed, so the controls reflect what was
        ' actually stored.
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Same pattern as BuClearProx0_Click for code rows, based at 1300. Each record is ID in 4
    ''' chars, user in 3, code in 6 and the enable flag as char 14, the same char the proximity
    ''' handler mirrors into.
    ''' </summary>
    Private Sub BuCodeClear0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuCodeClear0.Click, _
                                        BuCodeClear1.Click, _
                                        BuCodeClear2.Click, _
                                        BuCodeClear3.Click, _
                                        BuCodeClear4.Click, _
                                        BuCodeClear5.Click, _
                                        BuCodeClear6.Click, _
                                        BuCodeClear7.Click, _
                                        BuCodeClear8.Click, _
                                        BuCodeClear9.Click, _
                                        BuCodeClear10.Click
        Dim k, j As Integer
        Dim tmpStr As String = ""
        Dim tmpStr1 As String
        Dim tmpStr2 As String
        Dim len As Integer
        Dim Index As Integer
        Dim OffSet As Integer = 1300
        Dim lineNo As Integer = 0

        Me.Cursor = Cursors.WaitCursor
        Select Case DirectCast(sender, System.Windows.Forms.Button).Name
            Case "BuCodeClear0" : Index = 0
            Case "BuCodeClear1" : Index = 1
            Case "BuCodeClear2" : Index = 2
            Case "BuCodeClear3" : Index = 3
            Case "BuCodeClear4" : Index = 4
            Case "BuCodeClear5" : Index = 5
            Case "BuCodeClear6" : Index = 6
            Case "BuCodeClear7" : Index = 7
            Case "BuCodeClear8" : Index = 8
            Case "BuCodeClear9" : Index = 9
            Case "BuCodeClear10" : Index = 10
        End Select
        If (Index = 10) Then
            Select Case MessageBox.Show(RM.GetString("DeleteAllTen", culture), RM.GetString("Delete", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    For k = 0 To 9
                        CodeUser(k).Text = ""
                        CodeUser(k).SelectedIndex = -1
                        CodeCode(k).Text = ""
                        CodeEnable(k).Checked = False
                    Next
                Case DialogResult.No
                    Me.Cursor = Cursors.Default
                    Exit Sub
            End Select
        Else
            CodeUser(Index).Text = ""
            CodeUser(Index).SelectedIndex = -1
            CodeCode(Index).Text = ""
            CodeEnable(Index).Checked = False
        End If

        tmpStr = ""
        Try
            For k = 0 To 9
                ' Unlike the proximity rebuild, blank IDs are not skipped. CInt of a blank ID
                ' throws, and no later row is written.
                tmpStr1 = CodeID(k).Text
                len = tmpStr1.Length
                len = 4 - len
                ' Example: ID "7" gives lineNo 1306 and the prefix "7   ".
                lineNo = CInt(tmpStr1) - 1 + OffSet
                tmpStr = tmpStr1 & Space(len)

                tmpStr1 = ""
                If (Trim(CodeUser(k).Text) = "") Then
                    If (Trim(CodeCode(k).Text) = "") Then
                        tmpStr1 = "   " 'Clear
                    Else
                        ' With no user but a code present, the stored user field at chars 5 to 7
                        ' is kept.
                        tmpStr1 = Mid(fVXDatFiles(lineNo), 6 - 1, 3)
                    End If
                    tmpStr = tmpStr & tmpStr1
                Else
                    ' Index 0 writes "TTT". Otherwise the same 998-record user scan as the
                    ' proximity handler supplies the 3-char user field, or spaces if none matches.
                    If (CodeUser(k).SelectedIndex = 0) Then
                        tmpStr1 = "TTT"
                    Else
                        'Search User to obtain Pin
                        For j = 1 To 998
                            tmpStr2 = fVXDatFiles(j - 1)
                            If (Trim(Mid(tmpStr2, 21, 16)) = CodeUser(k).Text And Trim(Mid(tmpStr2, 4, 6)) <> "") Then
                                tmpStr1 = Trim(Mid(tmpStr2, 1, 3))
                                Exit For
                            End If
                        Next
                    End If

                    len = tmpStr1.Length
                    len = 3 - len
                    tmpStr = tmpStr & tmpStr1 & Space(len)
                End If

                ' The code is padded to 6 chars; a longer code throws in Space and stops the
                ' rebuild.
                tmpStr1 = CodeCode(k).Text
                len = tmpStr1.Length
                len = 6 - len
                tmpStr = tmpStr & tmpStr1 & Space(len)

                If (CodeEnable(k).Checked = True) Then
                    tmpStr1 = "1"
                Else
                    tmpStr1 = "0"
                End If

                tmpStr = tmpStr & tmpStr1

                fVXDatFiles.UpdateListLine(tmpStr, lineNo)
                tmpStr = ""
            Next
        Catch ex As Exception
            tmpStr = "    ERROR                           "
            ' Unlike the proximity handler, the error placeholder's index comes from the scrollbar
            ' position plus the loop index, not from lineNo.
            fVXDatFiles.UpdateListLine(tmpStr, VScrollBarCode.Value - 1 + k + OffSet)
            tmpStr = ""
        End Try
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

#End Region


End Class
