' Maintains the in-memory table fVXDatFiles, which has three fixed regions: 998 fixed-width
' apartment records from index 0, and 2800 lines each from index 1300 and from index 5000, whose
' columns 5-7 hold the 1-based position of the record they belong to. CreateTempdatFile packs one
' block's records into the first slots and blanks the rest. SortListings reorders the records by
' name or by columns 4-9. Both then rewrite the column 5-7 references so each line follows its
' record to the record's new slot. The menu and scroll bar handlers call updatedatList and
' UpdateView around this work. SendWake and CheckMasterCode talk to the panel over VXSerialPort: a
' one-character wake with an 800 ms wait for a reply, then a starting character and six code bytes
' sent one at a time.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Moves the records whose columns 13-14 match BlockNumber into slots 1, 2, 3... and blanks
    ''' every other slot. For example, if only records 3 and 7 match, record 3 goes to slot 1 and
    ''' record 7 to slot 2, and slots 3 to 998 end up blank. Records are visited in ascending order,
    ''' and a record's new number is never larger than its old one. So a reference rewritten to a
    ''' new number is never matched again by a later iteration.
    ''' </summary>
    Private Sub CreateTempdatFile(ByVal BlockNumber As String)
        Dim TempVXLine As String
        Dim TempSearchField As String
        Dim TempNewApartNoField As String = ""
        Dim i As Integer, j As Integer
        Dim TempNewLine As String
        Dim Tempstring As String
        Dim Tempstring1 As String
        Dim TempVXApartNo As Integer
        ' Next free slot, and also the new apartment number written into the moved record and into
        ' its references.
        Dim NewApartmentCounter = 1 'counter to count actual number used

        For ApartmentCounter = 1 To 998 'loop searching for apartments in required block
            TempVXLine = fVXDatFiles(ApartmentCounter - 1)
                ' Both sides are trimmed, so a padded block number still matches.
                If Trim(Mid(TempVXLine, 13, 2)) = Trim(BlockNumber) Then
                    ' The checked state is toggled by StripAwayAptLettersToolStripMenuItem_Click.
                    If StripAwayAptLettersToolStripMenuItem.Checked Then 'We have found an apartment in the Block so REMOVE LETTERS from apt number
                        'keep only the numeric characters
                        TempSearchField = Mid(TempVXLine, 4, 6)
                        TempNewApartNoField = ""
                        ' Keeps only the digits of columns 4-9, in their order, so "12A   " gives
                        ' "12", which is then padded back to six characters.
                        For i = 1 To 6
                            If IsNumeric(Mid(TempSearchField, i, 1)) Then
                                TempNewApartNoField = TempNewApartNoField & Mid(TempSearchField, i, 1)
                                Mid(TempSearchField, i, 1) = ""
                            End If
                        Next
                        If TempNewApartNoField.Length < 6 Then
                            TempNewApartNoField = TempNewApartNoField & Space(6 - TempNewApartNoField.Length)
                        End If
                        ' The new number is left-aligned in a three-character field, so 7 becomes
                        ' "7  ".
                        TempSearchField = NewApartmentCounter.ToString
                        If TempSearchField.Length < 3 Then
                            TempSearchField = TempSearchField & Space(3 - TempSearchField.Length)
                        End If
                        ' Rebuilds the line from the new number (columns 1-3), the digits-only
                        ' field (columns 4-9) and everything from column 10 of the old line.
                        TempVXLine = TempSearchField & TempNewApartNoField & Mid(TempVXLine, 10, TempVXLine.Length)
                    Else
                        TempSearchField = NewApartmentCounter.ToString
                        If TempSearchField.Length < 3 Then
                            TempSearchField = TempSearchField & Space(3 - TempSearchField.Length)
                        End If
                        ' Without stripping, only columns 1-3 change.
                        TempVXLine = TempSearchField & Mid(TempVXLine, 4, TempVXLine.Length)
                    End If
                    ' The target slot is at or before the current one, so no record that is still
                    ' waiting to be visited gets overwritten.
                    fVXDatFiles.UpdateListLine(TempVXLine, NewApartmentCounter - 1)

                    ' A record that moved leaves a blank record in its old slot. The number plus
                    ' padding always fills 39 columns, so the flag string starts at column 40; for
                    ' example 42 becomes "42" followed by 37 spaces.
                    If NewApartmentCounter <> ApartmentCounter Then
                        If ApartmentCounter < 10 Then
                            fVXDatFiles.UpdateListLine(ApartmentCounter.ToString & Space(38) & "10000000000000000", ApartmentCounter - 1)
                        Else
                            If ApartmentCounter < 100 Then
                                fVXDatFiles.UpdateListLine(ApartmentCounter.ToString & Space(37) & "10000000000000000", ApartmentCounter - 1)
                            Else
                                fVXDatFiles.UpdateListLine(ApartmentCounter.ToString & Space(36) & "10000000000000000", ApartmentCounter - 1)
                            End If
                        End If
                    End If

                    Try 'now we update apt/prox lines
                        Tempstring = ""
                        For j = 0 To 2800 - 1
                            TempNewLine = Trim(fVXDatFiles(j + 1300))
                            'find where same apt no. is 
                            If IsNumeric(Trim(Mid(TempNewLine, 5, 3))) Then 'there is an entry so process it
                                TempVXApartNo = CInt(Trim(Mid(TempNewLine, 5, 3)))
                                If TempVXApartNo = ApartmentCounter Then
                                    Tempstring = NewApartmentCounter.ToString
                                    If Tempstring.Length < 3 Then
                                        Tempstring = Tempstring & Space(3 - Tempstring.Length)
                                    End If
                                    TempNewLine = Mid(TempNewLine, 1, 4) & Tempstring & Mid(TempNewLine, 8, TempNewLine.Length) 'close enough
                                    fVXDatFiles.UpdateListLine(TempNewLine, j + 1300)
                                End If
                            End If

                            'now update proximity no.
                            TempNewLine = Trim(fVXDatFiles(j + 5000))
                            'find where same apt no. is 
                            If IsNumeric(Trim(Mid(TempNewLine, 5, 3))) Then 'there is an entry so process it
                                TempVXApartNo = CInt(Trim(Mid(TempNewLine, 5, 3)))
                                If TempVXApartNo = ApartmentCounter Then
                                    Tempstring = NewApartmentCounter.ToString
                                    If Tempstring.Length < 3 Then
                                        Tempstring = Tempstring & Space(3 - Tempstring.Length)
                                    End If
                                    TempNewLine = Mid(TempNewLine, 1, 4) & Tempstring & Mid(TempNewLine, 8, TempNewLine.Length) 'close enough
                                    fVXDatFiles.UpdateListLine(TempNewLine, j + 5000)
                                End If
                            End If
                        Next
                    Catch ex As Exception

                    End Try

                    ' The counter advances only for matching records, so the new numbers stay
                    ' consecutive.
                    NewApartmentCounter = NewApartmentCounter + 1
                Else
                    ' A slot outside the block becomes a blank record in the same
                    ' 39-column-plus-flag form.
                    If ApartmentCounter < 10 Then
                        fVXDatFiles.UpdateListLine(ApartmentCounter.ToString & Space(38) & "10000000000000000", ApartmentCounter - 1)
                    Else
                        If ApartmentCounter < 100 Then
                            fVXDatFiles.UpdateListLine(ApartmentCounter.ToString & Space(37) & "10000000000000000", ApartmentCounter - 1)
                        Else
                            fVXDatFiles.UpdateListLine(ApartmentCounter.ToString & Space(36) & "10000000000000000", ApartmentCounter - 1)
                        End If
                    End If
                    ' References to the dropped apartment are cleared. Code lines keep columns 1-4
                    ' followed by nine spaces and "0". Proximity lines keep columns 1-4 followed
                    ' by 19 spaces, "0" and six spaces. Columns 5-7 are now spaces, so later scans
                    ' skip these lines.
                    Try 'now we update apt/prox lines
                        Tempstring1 = ""
                        For j = 0 To 2800 - 1
                            TempNewLine = Trim(fVXDatFiles(j + 1300))
                            'find where same apt no. is 
                            If IsNumeric(Trim(Mid(TempNewLine, 5, 3))) Then 'there is an entry so process it
                                TempVXApartNo = CInt(Trim(Mid(TempNewLine, 5, 3)))
                                If TempVXApartNo = ApartmentCounter Then
                                    Tempstring1 = NewApartmentCounter.ToString
                                    If Tempstring1.Length < 3 Then
                                        Tempstring1 = Tempstring1 & Space(3 - Tempstring1.Length)
                                    End If
                                    TempNewLine = Mid(TempNewLine, 1, 4) & "         " & "0" 'close enough
                                    fVXDatFiles.UpdateListLine(TempNewLine, j + 1300)
                                End If
                            End If

                            'now update proximity no.
                            TempNewLine = Trim(fVXDatFiles(j + 5000))
                            'find where same apt no. is 
                            If IsNumeric(Trim(Mid(TempNewLine, 5, 3))) Then 'there is an entry so process it
                                TempVXApartNo = CInt(Trim(Mid(TempNewLine, 5, 3)))
                                If TempVXApartNo = ApartmentCounter Then
                                    Tempstring1 = NewApartmentCounter.ToString
                                    If Tempstring1.Length < 3 Then
                                        Tempstring1 = Tempstring1 & Space(3 - Tempstring1.Length)
                                    End If
                                    TempNewLine = Mid(TempNewLine, 1, 4) & "                   " & "0" & "      " 'close enough
                                    fVXDatFiles.UpdateListLine(TempNewLine, j + 5000)
                                End If
                            End If
                        Next
                    Catch ex As Exception

                    End Try

                End If
        Next
    End Sub

    Private Sub SaveBlockAsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBlockAsToolStripMenuItem1.Click
        SaveAsBlock()
    End Sub

    ''' <summary>
    ''' Flips the option that CreateTempdatFile reads. It then reopens the File menu and its
    ''' SaveBlock submenu so the new check state can be seen without opening them again.
    ''' </summary>
    Private Sub StripAwayAptLettersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StripAwayAptLettersToolStripMenuItem.Click
        If StripAwayAptLettersToolStripMenuItem.Checked Then
            StripAwayAptLettersToolStripMenuItem.Checked = False
        Else
            StripAwayAptLettersToolStripMenuItem.Checked = True
        End If
        FileToolStripMenuItem.ShowDropDown()
        SaveBlockToolStripMenuItem.ShowDropDown()
    End Sub

    ''' <summary>
    ''' ApartmentNameChange is saved and restored so that scrolling does not change it.
    ''' ScrollingProcess stays True while ScrollApts runs. The reload happens only at EndScroll, so
    ''' dragging the thumb refreshes the view once, when the thumb is released.
    ''' </summary>
    Private Sub aptVScrollBar_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles aptVScrollBar.Scroll
        Dim TempChanged As Boolean
        TempChanged = ApartmentNameChange
        ScrollingProcess = True
        If e.Type = ScrollEventType.EndScroll Then
            ScrollApts()
        End If
        ApartmentNameChange = TempChanged
        ScrollingProcess = False
    End Sub
    ''' <summary>
    ''' updatedatList runs before UpdateView, under a wait cursor.
    ''' </summary>
    Private Sub ScrollApts()
        Me.Cursor = Cursors.WaitCursor

        updatedatList()


        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' "USERNAME" is the exact key SortListings tests for. Any other string except "FLATNUMBER"
    ''' leaves the order unchanged, but the lines are still rewritten.
    ''' </summary>
    Private Sub ByNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByNameToolStripMenuItem.Click
        Dim Temp As String
        Temp = "USERNAME"
        Me.Cursor = Cursors.WaitCursor

        updatedatList()
        UpdateView()
        ' updatedatList and UpdateView run before the sort reads fVXDatFiles.
        SortListings(Temp)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ByApartmentNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByApartmentNoToolStripMenuItem.Click
        Dim Temp As String
        ' "FLATNUMBER" is the exact key that selects sorting on columns 4-9.
        Temp = "FLATNUMBER"
        Me.Cursor = Cursors.WaitCursor

        updatedatList()
        UpdateView()
        SortListings(Temp)

        Me.Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Splits the records into column arrays, sorts them, and writes them back to their slots. It
    ''' then renumbers the column 5-7 references in both line regions. TempArray carries each
    ''' record's original 1-based position through the sort, and that position is what links a
    ''' record to its old line and to its references.
    ''' </summary>
    Private Sub SortListings(ByVal SortType As String)
        Dim VXstring As String
        Dim MasterCounter As Integer
        Dim TempBlockNo(997) As String
        Dim TempProxno(997) As String
        Dim TempAPTNoint(997) As String
        Dim TempUID(997) As String
        Dim TempAPTNoString(997) As String
        Dim TempName(997) As String
        Dim TempArray(997) As String
        Dim TempLine(997) As String
        Dim TempUser(2799) As String
        Dim TempProx(2799) As String
        Dim TempCode(2799) As String
        Dim TempCard(2799) As String
        Dim TempPIN(2799) As String
        Dim TempBinary(2799) As String
        Dim i As Integer, j As Integer
        ' Base indices of the two reference regions, the same ones CreateTempdatFile scans.
        Dim VXdatCodeBaseLine As Integer = 1300
        Dim VXdatProxBaseLine As Integer = 5000
        ' Sentinels put blank fields after filled ones. The name sentinel compares as "ZZZ..."
        ' after UCase. The columns 4-9 sentinel is not numeric, so it is always compared as a
        ' string.
        Const VXNULLUserFlag As String = "zzzzzzzzzzzzzzzz"
        Const VXNulldoorcode As String = "ZZZZZZ"
        Dim Tempstring As String
        Dim VXNoOffset As Integer = 0
        Dim m As Integer
        Dim VXapartmentno As Integer
        Dim VXUserNoFields As String()
        Try
            ' Records are cut at columns 1-3, 4-9, 10-12, 13-14, 15-20 and 21-36. TempArray holds
            ' the original position and TempLine the whole original line.
            For MasterCounter = 0 To 998 - 1 'load into temp part of array
                VXstring = fVXDatFiles((MasterCounter * 1) + VXNoOffset)
                TempBlockNo(MasterCounter) = Mid(VXstring, 1, 3)
                TempProxno(MasterCounter) = Mid(VXstring, 4, 6)
                TempAPTNoint(MasterCounter) = Mid(VXstring, 10, 3)
                TempUID(MasterCounter) = Mid(VXstring, 13, 2)
                TempAPTNoString(MasterCounter) = Mid(VXstring, 15, 6)
                TempName(MasterCounter) = Mid(VXstring, 21, 16)
                TempArray(MasterCounter) = (MasterCounter + 1).ToString
                TempLine(MasterCounter) = VXstring
            Next

            ' Code lines are cut at columns 1-4, 5-7 (the reference) and 8-17. Proximity lines are
            ' cut at columns 1-4, 5-7 and column 8 onward.
            For MasterCounter = 0 To 2800 - 1 'load into temp part of array
                VXstring = fVXDatFiles((MasterCounter * 1) + VXdatCodeBaseLine)
                TempUser(MasterCounter) = Mid(VXstring, 1, 4)
                TempProx(MasterCounter) = Mid(VXstring, 5, 3)
                TempBinary(MasterCounter) = Mid(VXstring, 8, 10)
                VXstring = fVXDatFiles((MasterCounter * 1) + VXdatProxBaseLine)
                TempCode(MasterCounter) = Mid(VXstring, 1, 4)
                TempCard(MasterCounter) = Mid(VXstring, 5, 3)
                TempPIN(MasterCounter) = Mid(VXstring, 8)
            Next
            For MasterCounter = 0 To 998 - 1
                If Trim(TempName(MasterCounter)) = "" Then
                    TempName(MasterCounter) = VXNULLUserFlag
                End If
                If Trim(TempProxno(MasterCounter)) = "" Then
                    TempProxno(MasterCounter) = VXNulldoorcode
                End If
            Next
            'ok now we are ready to sort out the named array part
            For i = 0 To 998 - 1 - 1
                ' Exchange sort: each later j that should come before slot i is swapped into i, so
                ' after pass i, slot i holds the least remaining entry. Columns 1-3 and TempLine
                ' are never swapped, so a slot keeps its own position number.
                For j = i To 998 - 1 'total size of non-sorted elements
                    If SortType = "USERNAME" Then
                        ' Comparing uppercase copies makes the name order ignore case.
                        If String.Compare(UCase(TempName(i)), UCase(TempName(j))) > 0 Then
                            Tempstring = TempProxno(j) : TempProxno(j) = TempProxno(i) : TempProxno(i) = Tempstring
                            Tempstring = TempAPTNoint(j) : TempAPTNoint(j) = TempAPTNoint(i) : TempAPTNoint(i) = Tempstring
                            Tempstring = TempUID(j) : TempUID(j) = TempUID(i) : TempUID(i) = Tempstring
                            Tempstring = TempAPTNoString(j) : TempAPTNoString(j) = TempAPTNoString(i) : TempAPTNoString(i) = Tempstring
                            Tempstring = TempName(j) : TempName(j) = TempName(i) : TempName(i) = Tempstring
                            Tempstring = TempArray(j) : TempArray(j) = TempArray(i) : TempArray(i) = Tempstring
                        End If
                    Else
                        If SortType = "FLATNUMBER" Then
                            ' When both values are numeric they compare as integers, so "9" comes
                            ' before "12". Otherwise they compare as uppercase strings, where
                            ' "12A" comes before "9". A numeric value too large for CInt throws
                            ' and ends in the Catch.
                            If IsNumeric(TempProxno(i)) And IsNumeric(TempProxno(j)) Then
                                If CInt(TempProxno(i)) > CInt(TempProxno(j)) Then
                                    Tempstring = TempProxno(j) : TempProxno(j) = TempProxno(i) : TempProxno(i) = Tempstring
                                    Tempstring = TempAPTNoint(j) : TempAPTNoint(j) = TempAPTNoint(i) : TempAPTNoint(i) = Tempstring
                                    Tempstring = TempUID(j) : TempUID(j) = TempUID(i) : TempUID(i) = Tempstring
                                    Tempstring = TempAPTNoString(j) : TempAPTNoString(j) = TempAPTNoString(i) : TempAPTNoString(i) = Tempstring
                                    Tempstring = TempName(j) : TempName(j) = TempName(i) : TempName(i) = Tempstring
                                    Tempstring = TempArray(j) : TempArray(j) = TempArray(i) : TempArray(i) = Tempstring
                                End If
                            Else
                                If UCase(TempProxno(i)) > UCase(TempProxno(j)) Then
                                    Tempstring = TempProxno(j) : TempProxno(j) = TempProxno(i) : TempProxno(i) = Tempstring
                                    Tempstring = TempAPTNoint(j) : TempAPTNoint(j) = TempAPTNoint(i) : TempAPTNoint(i) = Tempstring
                                    Tempstring = TempUID(j) : TempUID(j) = TempUID(i) : TempUID(i) = Tempstring
                                    Tempstring = TempAPTNoString(j) : TempAPTNoString(j) = TempAPTNoString(i) : TempAPTNoString(i) = Tempstring
                                    Tempstring = TempName(j) : TempName(j) = TempName(i) : TempName(i) = Tempstring
                                    Tempstring = TempArray(j) : TempArray(j) = TempArray(i) : TempArray(i) = Tempstring
                                End If

                            End If
                        End If
                    End If

                Next
            Next
            ' The sentinels turn back into 16 and 6 spaces before the lines are written.
            For MasterCounter = 0 To 998 - 1
                If TempName(MasterCounter) = VXNULLUserFlag Then
                    TempName(MasterCounter) = "                "
                End If
                If TempProxno(MasterCounter) = VXNulldoorcode Then
                    TempProxno(MasterCounter) = "      "
                End If
            Next
            For MasterCounter = 0 To 998 - 1 'update named area
                ' Columns 1-36 are rebuilt in the sorted order, while columns 1-3 stay with the
                ' slot.
                VXUserNoFields = {TempBlockNo(MasterCounter), TempProxno(MasterCounter), TempAPTNoint(MasterCounter), TempUID(MasterCounter), TempAPTNoString(MasterCounter), TempName(MasterCounter)}
                ' Floor, enable and lift doors (column 37 on) come from the record's own line,
                ' which TempArray numbers.
                VXstring = String.Concat(VXUserNoFields) & Mid(TempLine(CInt(TempArray(MasterCounter)) - 1), 37)
                fVXDatFiles.UpdateListLine(VXstring, (MasterCounter * 1) + VXNoOffset)
            Next

            ' For each code line, the record whose original position equals columns 5-7 is found,
            ' and its new slot number is written in. A line whose reference matches no original
            ' position, such as a blank field or "0", is left as it was. A rewritten line keeps
            ' only columns 1-17.
            For MasterCounter = 0 To 2800 - 1 'update Apt/Prox area

                For j = 0 To 998 - 1
                    If Trim(TempArray(j)) = Trim(TempProx(MasterCounter)) Then
                        VXapartmentno = CInt(j + 1) 'new location in array
                        Tempstring = VXapartmentno.ToString
                        If (Tempstring.Length < 3) Then
                            Tempstring = Tempstring & Space(3 - Tempstring.Length)
                        End If
                        VXstring = TempUser(MasterCounter) & Tempstring & TempBinary(MasterCounter)
                        fVXDatFiles.UpdateListLine(VXstring, (MasterCounter * 1) + VXdatCodeBaseLine)
                    End If
                Next
            Next

            ' Same renumbering for the proximity lines, which keep everything from column 8.
            For MasterCounter = 0 To 2800 - 1 'update Apt/Prox area

                For m = 0 To 998 - 1

                    If Trim(TempArray(m)) = Trim(TempCard(MasterCounter)) Then
                        VXapartmentno = CInt(m + 1) 'new location in array
                        Tempstring = VXapartmentno.ToString
                        If (Tempstring.Length < 3) Then
                            Tempstring = Tempstring & Space(3 - Tempstring.Length)
                        End If
                        VXstring = TempCode(MasterCounter) & Tempstring & TempPIN(MasterCounter)
                        fVXDatFiles.UpdateListLine(VXstring, (MasterCounter * 1) + VXdatProxBaseLine)
                    End If

                Next
            Next

            ' The flag is set and all three scroll bars return to 1 before UpdateView shows the
            ' sorted table.
            ApartmentNameChange = True
            aptVScrollBar.Value = 1

            VScrollBarCode.Value = 1
            VScrollBarProx.Value = 1
            UpdateView()
            MsgBox(RM.GetString("SortWarning", culture), MsgBoxStyle.Information, RM.GetString("Information", culture))
        Catch ex As Exception
            ' Which message appears depends on the sort type; the lines already rewritten before
            ' the exception stay as they are.
            If SortType = "FLATNUMBER" Then
                MsgBox(RM.GetString("FlatNoSortError", culture), MsgBoxStyle.Exclamation, RM.GetString("Information", culture))

            Else
                MsgBox(RM.GetString("FlatNoSortError1", culture), MsgBoxStyle.Critical, RM.GetString("Error1", culture))

            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the port is open and the first two reply bytes are one of the three
    ''' listed pairs. It returns False on a closed port, on a timeout or on any other pair. Any
    ''' bytes after the first two stay in the input buffer.
    ''' </summary>
    Private Function SendWake(ByVal VXSendCharacter As String)
        Dim SendWakeBuffer As New List(Of Byte)
        Dim MyBuffer(4) As Byte
        Dim VXError As Boolean = False

        SendWake = False
        If VXSerialPort.IsOpen Then
            ' Emptying the input first means the two bytes counted below are a reply to this
            ' write.
            VXSerialPort.DiscardInBuffer()
            VXSerialPort.Write(VXSendCharacter)
            If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & VXSendCharacter & vbCrLf

            Dim WakeTimeOutStopWatch As New Stopwatch()
            ' Frequency times 0.001 is ticks per millisecond, so the wait is 800 ms; at 10,000,000
            ' Hz that is 8,000,000 ticks.
            Dim Timeout As Double = Stopwatch.Frequency * 0.001 * 800
            WakeTimeOutStopWatch.Restart()
            Do Until WakeTimeOutStopWatch.ElapsedTicks >= Timeout Or VXSerialPort.BytesToRead >= 2 'wait for 2 bytes to come back
                ' DoEvents keeps the form responsive during the busy wait.
                My.Application.DoEvents()
            Loop
            WakeTimeOutStopWatch.Stop()
            If VXSerialPort.BytesToRead >= 2 Then
                SendWakeBuffer.Clear()
                For i As Integer = 1 To 2
                    SendWakeBuffer.Add(VXSerialPort.ReadByte())
                Next
                If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & SendWakeBuffer(0).ToString() & " " & SendWakeBuffer(1).ToString() & vbCrLf
                If SendWakeBuffer(0) = &H56 And SendWakeBuffer(1) = &H58 Then ' "V" & "X"
                    VXError = True
                Else
                    If SendWakeBuffer(0) = &H56 And SendWakeBuffer(1) = &H32 Then ' "V" & "2"
                        VXError = True
                    Else
                        If SendWakeBuffer(0) = &H56 And SendWakeBuffer(1) = &H38 Then ' "V" & "8"
                            VXError = True
                        End If
                    End If
                End If
            Else
                Return False
            End If
            Return VXError
        End If
    End Function

    ''' <summary>
    ''' The result is inverted: every failure path returns True, and False comes only after the
    ''' starting character and all six code bytes went through. The progress bar's 7000 is seven
    ''' steps of 1000.
    ''' </summary>
    Private Function CheckMasterCode(ByRef CharCode) 'assumes port is open
        Dim TempMasterArray(5) As Byte
        Dim MyBuffer(0) As Byte
        Dim VXError, VXTimeOut As Boolean
        Dim i As Integer
        VXError = False : VXTimeOut = False
        CheckMasterCode = True
        'convert entry to byte values
        For i = 1 To Me.MasterCode.Length
            ' Each character is converted to its numeric value, not its character code, so "7"
            ' becomes 7, and a non-digit is sent as 255. The code must be at most six characters:
            ' a seventh throws here.
            TempMasterArray(i - 1) = If(Mid(Me.MasterCode, i, 1) Like "[0-9]", Mid(Me.MasterCode, i, 1), 255)
        Next

        ' Unused positions are filled with 255, so "1234" gives 1,2,3,4,255,255 and an empty code
        ' gives six 255 bytes.
        If Me.MasterCode.Length < 6 Then
            For i = Me.MasterCode.Length To 5
                TempMasterArray(i) = 255
            Next
        End If

        ToolStripProgressBar1.Maximum = 7000
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("CheckMaster", culture)
        UpdateView()
        ' If the input cannot be emptied, the panel is marked offline and the check stops.
        Try
            VXSerialPort.DiscardInBuffer()
        Catch ex As Exception
            fVXSerial.OnlineStatus = False
            UpdateView()
            MessageBox.Show(RM.GetString("CommPortError", culture))
            ToolStripProgressBar1.Value = 0
            fVXSerial.InfoStatus = ""
            UpdateView()
            Return CheckMasterCode '==True
        End Try

        'get starting char of users code
        MyBuffer(0) = Asc(CharCode) 'user starting digit
        ' The starting character goes out as its character code from Asc, unlike the code digits,
        ' which go out as numeric values.
        VXError = False : VXTimeOut = False
        SendTries(VXError, VXTimeOut, MyBuffer)

        ' The check continues only when SendTries has left both VXError and VXTimeOut True; any
        ' other pair is reported as no response.
        If (Not (VXError) Or Not (VXTimeOut)) Then
            MessageBox.Show(RM.GetString("PanelDidNotRespond", culture))
            ToolStripProgressBar1.Value = 0
            fVXSerial.InfoStatus = ""
            UpdateView()
            Return CheckMasterCode '==True
        End If

        ToolStripProgressBar1.Value += 1000

        ' Input is emptied again so that replies to the starting character do not affect the digit
        ' exchange.
        VXSerialPort.DiscardInBuffer()

        serialTimer.Enabled = False
        ' One code byte per SendTry, under the same both-True condition. The first failure reports
        ' an incorrect code, and the remaining bytes are not sent.
        For i = 0 To 5
            MyBuffer(0) = TempMasterArray(i)
            VXError = False : VXTimeOut = False
            SendTry(VXError, VXTimeOut, MyBuffer)

            If (Not (VXError) Or Not (VXTimeOut)) Then
                MessageBox.Show(RM.GetString("MasterCodeIncorrect", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                UpdateView()
                Return CheckMasterCode '==True
            End If
            ' serialTimer is turned off again after every byte; no line in this document turns it
            ' back on.
            serialTimer.Enabled = False
            ToolStripProgressBar1.Value += 1000
        Next
        ' Reached only after all six bytes were accepted.
        CheckMasterCode = False
    End Function
End Class
