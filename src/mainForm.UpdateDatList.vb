Partial Public Class mainForm
    Inherits Form

    ''' <summary>
    ''' Copies the settings form into the fVXDatFiles entries through UpdateListLine. General
    ''' settings go to entries 1008 onward, each taken from the control that belongs to the checked
    ''' model menu item. The ten resident rows on screen come next, then the ten code rows (4212 and
    ''' 4312 only), then the ten prox rows. The order matters: the resident pass copies names into
    ''' CodeUser and ProxUser before those rows look the names up, and the 4212/4312 settings write
    ''' entry 1043, which the prox pass reads back. The resident, code and prox passes each have
    ''' their own Try, so a failure in one does not stop the next.
    ''' </summary>
    Friend Sub updatedatList()
        Dim i As Integer
        Dim indexNo As Integer
        Dim tmpStr As String = ""
        Dim tmptxt As String = ""
        Dim tmpLen As Integer = 0
        Dim line1 As Boolean
        Dim linex As String
        ' Stays 0 for the whole method, so every index written as a base plus datLenCon is simply
        ' that base, e.g. 1012 for the language.
        Dim datLenCon As Integer
        Dim aptFirstLineCon As Integer
        Dim ProxFirstLineCon As Integer
        Dim aptorProx As Integer
        ' Holds the CST2310 language box index in the 2310 and 2210 branches, and only the 2210
        ' uses it to choose the text.
        Dim orientState As Integer
        Dim x As Integer
        ' Reused for a resident entry read during the name scans, and for the code entry patched
        ' from the prox pass.
        Dim tmpStr1 As String = ""
        ' Holds one character, "1" or "0", for each logo pixel while the bitmap rows are built.
        Dim pix As String = ""
        Dim trimNum As Integer
        Dim numCheck As Boolean

        linex = ""
        ' Nothing is written, and no save is flagged, while the settings tabs are hidden.
        If TabControl1.Visible = False Then
        Else

            line1 = False
            ' The flag is set before any write, so a partial update still asks for a save.
            fVXDatFiles.FlagSaveRequired = True
            datLenCon = 0 '12 corresponds to old version. 36 corresponds to NewVersion
            ' Code ID n lands at entry 1299 + n, so ID 1 is entry 1300 and ID 25 is entry 1324.
            ' BuCodeClear0_Click uses the same 1300 offset, so the two must change together.
            aptFirstLineCon = 1300 ' we put all resident information before all the codes so the offset can be added
            ' Prox ID n lands at entry 4999 + n, e.g. ID 3 at entry 5002. BuClearProx0_Click uses
            ' the same 5000 and 1300 offsets.
            ProxFirstLineCon = 5000


            ' Entry 1008 holds the first logo line. The UIM138 test comes first, so when it is
            ' checked the other boxes are not used here. The 4212 and 4312 take TBLine1 and every
            ' other model takes TBLogo1, both written as typed with no padding.
            If mnuUIM138.Checked Then
                ' Each UIM138 half is padded to 16, so the second half starts at column 17. A half
                ' longer than 16 is kept whole and pushes the second half right.
                If TBLogo1A.Text.Length < 16 Then
                    ' For example "WELCOME" (7 characters) gets 9 spaces, filling columns 1 to 16.
                    tmpStr = TBLogo1A.Text & Space(16 - TBLogo1A.Text.Length)
                Else
                    tmpStr = TBLogo1A.Text
                End If
                If TBLogo1B.Text.Length < 16 Then
                    tmpStr = tmpStr & TBLogo1B.Text & Space(16 - TBLogo1B.Text.Length)
                Else
                    tmpStr = tmpStr & TBLogo1B.Text
                End If
                ' With "ABC" and "DEF" the entry is 32 characters: ABC, 13 spaces, DEF, 13 spaces.
                fVXDatFiles.UpdateListLine(tmpStr, 1008 + datLenCon)
            Else
                If mnu4212.Checked Or mnu4312.Checked Then
                    fVXDatFiles.UpdateListLine(TBLine1.Text, 1008 + datLenCon)
                Else
                    fVXDatFiles.UpdateListLine(TBLogo1.Text, 1008 + datLenCon)
                End If
            End If

            ' Entry 1009 is the trade code, taken as typed from one of two boxes.
            If mnu4212.Checked Or mnu4312.Checked Then
                fVXDatFiles.UpdateListLine(TBTradeCode4212.Text, 1009 + datLenCon)
            Else
                fVXDatFiles.UpdateListLine(TBTradeCode.Text, 1009 + datLenCon)
            End If
            ' Entry 1010 stores Slave, Master or None as a word. Three boxes feed it:
            ' CBMasterSlave4212, CBMasterSlave4283 and CBMasterSlave.
            If mnu4212.Checked Or mnu4312.Checked Then
                If CBMasterSlave4212.SelectedIndex = 1 Then
                    fVXDatFiles.UpdateListLine("Slave", 1010 + datLenCon)
                Else
                    fVXDatFiles.UpdateListLine("Master", 1010 + datLenCon)
                End If
            ElseIf mnu4283.Checked Or mnuCST2210.Checked Then
                If mnuCST2210.Checked Then
                    ' The 2210 has a third choice: 0 is None, 1 Master, 2 Slave. Other models
                    ' treat anything but 1 as Master.
                    If CBMasterSlave4283.SelectedIndex = 2 Then
                        fVXDatFiles.UpdateListLine("Slave", 1010 + datLenCon)
                    ElseIf CBMasterSlave4283.SelectedIndex = 1 Then
                        fVXDatFiles.UpdateListLine("Master", 1010 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine("None", 1010 + datLenCon)
                    End If
                Else
                    If CBMasterSlave4283.SelectedIndex = 1 Then
                        fVXDatFiles.UpdateListLine("Slave", 1010 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine("Master", 1010 + datLenCon)
                    End If
                End If
            Else
                ' Reached by every model not matched above, including the 4384, the CST2310 and
                ' the UIM138. Only index 1 gives Slave, so no selection (-1) writes Master.
                If CBMasterSlave.SelectedIndex = 1 Then
                    fVXDatFiles.UpdateListLine("Slave", 1010 + datLenCon)
                Else
                    fVXDatFiles.UpdateListLine("Master", 1010 + datLenCon)
                End If
            End If
            ' Entry 1011 is the door number, again read from the door box of the model's own
            ' group.
            Try
                If mnu4212.Checked Or mnu4312.Checked Then

                    ' Re-assigning Text makes the combo box select the matching item. Typed text
                    ' that is not in the list leaves SelectedIndex at -1, and door "1" is written.
                    CBDoorNo4212.Text = CBDoorNo4212.Text
                    If CBDoorNo4212.SelectedIndex = -1 Then
                        fVXDatFiles.UpdateListLine("1", 1011 + datLenCon)
                    Else
                        ' The text of the list item is written, so picking "3" stores "3".
                        fVXDatFiles.UpdateListLine(CBDoorNo4212.Text, 1011 + datLenCon)
                    End If
                ElseIf mnu4283.Checked Or mnu4384.Checked Then
                    ' The 4283 and 4384 share CBDoorNo4283, while the CST2310, CST2210 and UIM138
                    ' fall through to CBDoorNo.
                    CBDoorNo4283.Text = CBDoorNo4283.Text
                    If CBDoorNo4283.SelectedIndex = -1 Then
                        fVXDatFiles.UpdateListLine("1", 1011 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine(CBDoorNo4283.Text, 1011 + datLenCon)
                    End If
                Else
                    CBDoorNo.Text = CBDoorNo.Text
                    If CBDoorNo.SelectedIndex = -1 Then
                        fVXDatFiles.UpdateListLine("1", 1011 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine(CBDoorNo.Text, 1011 + datLenCon)
                    End If
                End If

            Catch ex As Exception
                ' Any failure while reading the door number falls back to door "1".
                fVXDatFiles.UpdateListLine("1", 1011 + datLenCon)

            End Try
            ' Entry 1012 is the language name. The list index is shifted down by one for the blank
            ' first item, so index 5 becomes case 4 and writes German.
            If mnu4212.Checked Or mnu4312.Checked Then
                ' No selection (-1) and the blank (0) both fall to English. Index 1 is Italian.
                Select Case CBLanguage4212.SelectedIndex - 1 ' can have a blank at the start
                    Case 0
                        tmpStr = "Italian"
                    Case 1
                        tmpStr = "Spanish"
                    Case 2
                        tmpStr = "Portugeuse"
                    Case 3
                        tmpStr = "French"
                    Case 4
                        tmpStr = "German"
                    Case 5
                        tmpStr = "Czech"
                    Case 6
                        tmpStr = "Croatian"
                    Case 7
                        tmpStr = "Danish"
                    Case 8
                        tmpStr = "Polish"
                    Case 9
                        tmpStr = "Slovenian"
                    Case 10
                        tmpStr = "Dutch"
                    Case 11
                        tmpStr = "Norwegian"
                    Case 12
                        tmpStr = "Hebrew"
                    Case Else
                        tmpStr = "English"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1012 + datLenCon)
            ElseIf mnuCST2310.Checked Then
                ' The 2310 is always written as English, whatever is selected.
                orientState = CBLanguage2310.SelectedIndex
                tmpStr = "English"
                fVXDatFiles.UpdateListLine(tmpStr, 1012 + datLenCon)
            ElseIf mnuCST2210.Checked Then
                ' The 2210 reads the 2310 language box. Only index 1 gives Spanish.
                orientState = CBLanguage2310.SelectedIndex
                ' No selection or index 0 gives English.
                If orientState = 1 Then
                    tmpStr = "Spanish"
                Else
                    tmpStr = "English"
                End If
                fVXDatFiles.UpdateListLine(tmpStr, 1012 + datLenCon)
            Else

                ' Same mapping as for the 4212: -1 and 0 give English, 1 gives Italian.
                Select Case CBLanguage.SelectedIndex - 1 ' can have a blank at the start
                    ' This shorter list serves the 4283, 4384, UIM138 and all other remaining
                    ' models. An index past the last case also writes English: index 7 becomes
                    ' case 6, which has no match.
                    Case 0
                        tmpStr = "Italian"
                    Case 1
                        tmpStr = "Spanish"
                    Case 2
                        tmpStr = "Portugeuse"
                    Case 3
                        tmpStr = "French"
                    Case 4
                        tmpStr = "German"
                    Case Else
                        tmpStr = "English"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1012 + datLenCon)
            End If
            ' Entry 1013 is the speech playback mode. The 4212/4312 test comes before UIM138, and
            ' each group reads its own box.
            If mnu4212.Checked Or mnu4312.Checked Then
                ' No selection (-1) falls to Combined, as does any index above 1.
                Select Case CBSpeechPlayback4212.SelectedIndex
                    Case 0
                        tmpStr = "None"
                    Case 1
                        tmpStr = "Individual"
                    Case Else
                        tmpStr = "Combined"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1013 + datLenCon)
            ElseIf mnuUIM138.Checked Then
                Select Case CBSpeechPlaybackUIM138.SelectedIndex
                    Case 0
                        tmpStr = "None"
                    Case 1
                        tmpStr = "Individual"
                    Case Else
                        tmpStr = "Combined"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1013 + datLenCon)
            Else
                ' This branch also serves the 4283, 4384, CST2310 and CST2210.
                Select Case CBSpeechPlayback.SelectedIndex
                    Case 0
                        tmpStr = "None"
                    Case 1
                        tmpStr = "Individual"
                    Case Else
                        tmpStr = "Combined"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1013 + datLenCon)
            End If
            ' Entry 1014 is the master code, written as typed with no length or digit check.
            If mnu4212.Checked Or mnu4312.Checked Then
                fVXDatFiles.UpdateListLine(TBMasterCode4212.Text, 1014 + datLenCon)
            ElseIf mnu4283.Checked Or mnu4384.Checked Or mnuCST2310.Checked Or mnuCST2210.Checked Then
                fVXDatFiles.UpdateListLine(TBMasterCode4283.Text, 1014 + datLenCon)
            Else
                fVXDatFiles.UpdateListLine(TBMasterCode.Text, 1014 + datLenCon)
            End If

            ' Entry 1015 is the speech time, and each model group reads its own text box.
            If mnu4212.Checked Or mnu4312.Checked Then
                Try

                    ' CInt throws on empty or non-numeric text, and the catch writes the default
                    ' 60. Values over 255 are capped. Anything else is written as typed.
                    If CInt(TBSpeech4212.Text) > 255 Then
                        fVXDatFiles.UpdateListLine("255", 1015 + datLenCon)
                    Else
                        ' The typed text is stored, not the converted number. "12.6" passes CInt
                        ' as 13 and is written as "12.6", and "-4" is written as "-4".
                        fVXDatFiles.UpdateListLine(TBSpeech4212.Text, 1015 + datLenCon)
                    End If

                Catch ex As Exception
                    fVXDatFiles.UpdateListLine("60", 1015 + datLenCon)
                End Try
            ElseIf mnu4283.Checked Or mnu4384.Checked Or mnuCST2310.Checked Or mnuCST2210.Checked Then
                Try
                    If CInt(TBSpeech4283.Text) > 255 Then
                        fVXDatFiles.UpdateListLine("255", 1015 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine(TBSpeech4283.Text, 1015 + datLenCon)
                    End If
                Catch ex As Exception
                    fVXDatFiles.UpdateListLine("60", 1015 + datLenCon)
                End Try
            Else
                Try
                    If CInt(TBSpeech.Text) > 255 Then
                        fVXDatFiles.UpdateListLine("255", 1015 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine(TBSpeech.Text, 1015 + datLenCon)
                    End If
                Catch ex As Exception
                    fVXDatFiles.UpdateListLine("60", 1015 + datLenCon)
                End Try
            End If

            ' Entry 1016 is the lock time. Unlike the speech time, only the 4283 and 4384 use
            ' TBLock4283; the CST2310 and CST2210 fall through to TBLock.
            If mnu4212.Checked Or mnu4312.Checked Then
                Try
                    ' Same rule as the speech time, with a default of 5.
                    If CInt(TBLock4212.Text) > 255 Then
                        fVXDatFiles.UpdateListLine("255", 1016 + datLenCon)
                    Else
                        fVXDatFiles.UpdateListLine(TBLock4212.Text, 1016 + datLenCon)
                    End If
                Catch ex As Exception
                    fVXDatFiles.UpdateListLine("5", 1016 + datLenCon)
                End Try
            Else
                If mnu4283.Checked Or mnu4384.Checked Then
                    Try
                        If CInt(TBLock4283.Text) > 255 Then
                            fVXDatFiles.UpdateListLine("255", 1016 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine(TBLock4283.Text, 1016 + datLenCon)
                        End If
                    Catch ex As Exception
                        fVXDatFiles.UpdateListLine("5", 1016 + datLenCon)
                    End Try
                Else
                    Try
                        If CInt(TBLock.Text) > 255 Then
                            fVXDatFiles.UpdateListLine("255", 1016 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine(TBLock.Text, 1016 + datLenCon)
                        End If
                    Catch ex As Exception
                        fVXDatFiles.UpdateListLine("5", 1016 + datLenCon)
                    End Try
                End If
            End If

            ' Same two-half padding as the first logo line.
            If mnuUIM138.Checked Then
                ' Entry 1017 is the second logo line, chosen by the same model order as entry
                ' 1008.
                If TBLogo2A.Text.Length < 16 Then
                    tmpStr = TBLogo2A.Text & Space(16 - TBLogo2A.Text.Length)
                Else
                    tmpStr = TBLogo2A.Text
                End If
                If TBLogo2B.Text.Length < 16 Then
                    tmpStr = tmpStr & TBLogo2B.Text & Space(16 - TBLogo2B.Text.Length)
                Else
                    tmpStr = tmpStr & TBLogo2B.Text
                End If
                fVXDatFiles.UpdateListLine(tmpStr, 1017 + datLenCon)
            Else
                If mnu4212.Checked Or mnu4312.Checked Then
                    fVXDatFiles.UpdateListLine(TBLine2.Text, 1017 + datLenCon)
                Else
                    fVXDatFiles.UpdateListLine(TBLogo2.Text, 1017 + datLenCon)
                End If


            End If
            ' Index -1 and 0 both fall to 3000Series.
            Select Case CBSeries.SelectedIndex - 1 ' first one is blank for some reason
                ' Entry 1018 is the series name. Index 1 gives 316XSeries and index 2 gives
                ' 900Series.
                Case 0
                    tmpStr = "316XSeries"
                Case 1
                    tmpStr = "900Series"
                Case Else
                    tmpStr = "3000Series"
            End Select

            fVXDatFiles.UpdateListLine(tmpStr, 1018 + datLenCon)

            ' Entry 1019 is the calling or ring time.
            If mnu4212.Checked Or mnu4312.Checked Then
                ' The 4212/4312 time is the trimmed text, with no range or digit check.
                fVXDatFiles.UpdateListLine(Trim(TB4212CallingTime.Text), 1019 + datLenCon)
            Else
                ' Ring time is stored 1-based from the list index, so no selection writes 0.
                fVXDatFiles.UpdateListLine(CBRingTime.SelectedIndex + 1, 1019 + datLenCon)
            End If
            ' Entry 1020 is the door mode. Only index 1 gives Main, so no selection and any later
            ' index give Local.
            If mnu4212.Checked Or mnu4312.Checked Then
                Select Case CBDoorMode4212.SelectedIndex
                    Case 1
                        tmpStr = "Main"
                    Case Else
                        tmpStr = "Local"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1020 + datLenCon)
            ElseIf mnu4283.Checked Or mnu4384.Checked Or mnuCST2310.Checked Or mnuCST2210.Checked Then

                Select Case CBDoorMode4283.SelectedIndex
                    Case 1
                        tmpStr = "Main"
                    Case Else
                        tmpStr = "Local"
                End Select
                fVXDatFiles.UpdateListLine(tmpStr, 1020 + datLenCon)
            Else
                Select Case CBDoorMode.SelectedIndex
                    Case 1
                        tmpStr = "Main"
                    Case Else
                        tmpStr = "Local"
                End Select

                fVXDatFiles.UpdateListLine(tmpStr, 1020 + datLenCon)
            End If
            ' The empty catch drops the rest of the model-specific block after any failure. The
            ' resident, code and prox sections below still run.
            Try
                ' The UIM138 writes five two-half announcement entries, 1021 to 1025, with the
                ' same 16-column padding as the logo. The aux modes follow at 1026 to 1031 and the
                ' aux output time at 1032.
                If mnuUIM138.Checked Then
                    If TBA1L1.Text.Length < 16 Then
                        tmpStr = TBA1L1.Text & Space(16 - TBA1L1.Text.Length)
                    Else
                        tmpStr = TBA1L1.Text
                    End If
                    If TBA1L2.Text.Length < 16 Then
                        tmpStr = tmpStr & TBA1L2.Text & Space(16 - TBA1L2.Text.Length)
                    Else
                        tmpStr = tmpStr & TBA1L2.Text
                    End If
                    fVXDatFiles.UpdateListLine(tmpStr, 1021 + datLenCon)
                    If TBA2L1.Text.Length < 16 Then
                        tmpStr = TBA2L1.Text & Space(16 - TBA2L1.Text.Length)
                    Else
                        tmpStr = TBA2L1.Text
                    End If
                    If TBA2L2.Text.Length < 16 Then
                        tmpStr = tmpStr & TBA2L2.Text & Space(16 - TBA2L2.Text.Length)
                    Else
                        tmpStr = tmpStr & TBA2L2.Text
                    End If
                    fVXDatFiles.UpdateListLine(tmpStr, 1022 + datLenCon)
                    If TBA3L1.Text.Length < 16 Then
                        tmpStr = TBA3L1.Text & Space(16 - TBA3L1.Text.Length)
                    Else
                        tmpStr = TBA3L1.Text
                    End If
                    If TBA3L2.Text.Length < 16 Then
                        tmpStr = tmpStr & TBA3L2.Text & Space(16 - TBA3L2.Text.Length)
                    Else
                        tmpStr = tmpStr & TBA3L2.Text
                    End If
                    fVXDatFiles.UpdateListLine(tmpStr, 1023 + datLenCon)
                    If TBA4L1.Text.Length < 16 Then
                        tmpStr = TBA4L1.Text & Space(16 - TBA4L1.Text.Length)
                    Else
                        tmpStr = TBA4L1.Text
                    End If
                    If TBA4L2.Text.Length < 16 Then
                        tmpStr = tmpStr & TBA4L2.Text & Space(16 - TBA4L2.Text.Length)
                    Else
                        tmpStr = tmpStr & TBA4L2.Text
                    End If
                    fVXDatFiles.UpdateListLine(tmpStr, 1024 + datLenCon)
                    If TBA5L1.Text.Length < 16 Then
                        tmpStr = TBA5L1.Text & Space(16 - TBA5L1.Text.Length)
                    Else
                        tmpStr = TBA5L1.Text
                    End If
                    If TBA5L2.Text.Length < 16 Then
                        tmpStr = tmpStr & TBA5L2.Text & Space(16 - TBA5L2.Text.Length)
                    Else
                        tmpStr = tmpStr & TBA5L2.Text
                    End If
                    fVXDatFiles.UpdateListLine(tmpStr, 1025 + datLenCon)

                    ' Aux modes are stored 1-based from the list index, so no selection gives "0".
                    tmpLen = CBAux1Mode.SelectedIndex + 1
                    ' For example index 0 stores "1" and index 3 stores "4".
                    tmpStr = tmpLen.ToString
                    fVXDatFiles.UpdateListLine(tmpStr, 1026 + datLenCon)
                    tmpLen = CBAux2Mode.SelectedIndex + 1
                    tmpStr = tmpLen.ToString
                    fVXDatFiles.UpdateListLine(tmpStr, 1027 + datLenCon)
                    tmpLen = CBAux3Mode.SelectedIndex + 1
                    tmpStr = tmpLen.ToString
                    fVXDatFiles.UpdateListLine(tmpStr, 1028 + datLenCon)
                    tmpLen = CBAux4Mode.SelectedIndex + 1
                    tmpStr = tmpLen.ToString
                    fVXDatFiles.UpdateListLine(tmpStr, 1029 + datLenCon)
                    tmpLen = CBAux5Mode.SelectedIndex + 1
                    tmpStr = tmpLen.ToString
                    fVXDatFiles.UpdateListLine(tmpStr, 1030 + datLenCon)

                    tmpLen = CBAuxOMode.SelectedIndex + 1
                    tmpStr = tmpLen.ToString
                    fVXDatFiles.UpdateListLine(tmpStr, 1031 + datLenCon)
                    ' The aux output time is stored as typed, with no numeric check.
                    tmpStr = TBAuxOTime.Text
                    fVXDatFiles.UpdateListLine(tmpStr, 1032 + datLenCon)
                Else
                    ' This branch fills entries 1033 to 1066, and also the logo bitmap at 1099 to
                    ' 1162.
                    If mnu4212.Checked Or mnu4312.Checked Then
                        fVXDatFiles.UpdateListLine(TBLine3.Text, 1033 + datLenCon)
                        fVXDatFiles.UpdateListLine(TBHomeSwitch.Text, 1034 + datLenCon)
                        ' The admin code, like the home-switch text above it, is written as typed.
                        fVXDatFiles.UpdateListLine(TBAdminCode.Text, 1035 + datLenCon)
                        ' Index 0 or no selection writes EU.
                        If CBDateFormat.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("EU", 1036 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("US", 1036 + datLenCon)
                        End If
                        ' Mode, Wiegand, security level and prox type all follow one rule: no
                        ' selection or index 0 writes "0", and any later index writes "1".
                        If CBMode.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("0", 1037 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1037 + datLenCon)
                        End If
                        ' The RFID, second home and direct-call checkboxes fill entries 1038 to
                        ' 1040 with "1" or "0".
                        If CBRFID.Checked Then
                            fVXDatFiles.UpdateListLine("1", 1038 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1038 + datLenCon)
                        End If
                        If CBHome2.Checked Then
                            fVXDatFiles.UpdateListLine("1", 1039 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1039 + datLenCon)
                        End If
                        If CBDirectCall.Checked Then
                            fVXDatFiles.UpdateListLine("1", 1040 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1040 + datLenCon)
                        End If
                        If CBWiegand.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("0", 1041 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1041 + datLenCon)
                        End If

                        ' Index 1 writes "2" and index 2 or more writes "1", so the stored value
                        ' does not follow list order.
                        If CBFobBytes.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("0", 1042 + datLenCon)
                        ElseIf CBFobBytes.SelectedIndex = 1 Then
                            fVXDatFiles.UpdateListLine("2", 1042 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1042 + datLenCon)
                        End If

                        ' Entry 1043 is read back in the prox pass below and in
                        ' BuClearProx0_Click. When it holds "1", each prox enable flag is also
                        ' copied into the code entry with the same ID. It is written here first,
                        ' so a 4212/4312 pass uses the value just chosen.
                        If CBSecurityLevel.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("0", 1043 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1043 + datLenCon)
                        End If

                        If CBProxType.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("0", 1044 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1044 + datLenCon)
                        End If
                        ' This test is greater than 0, which gives the same result as the rule
                        ' above: only index 1 or later writes "1".
                        If CB4212LockCommand.SelectedIndex > 0 Then
                            fVXDatFiles.UpdateListLine("1", 1045 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1045 + datLenCon)
                        End If
                        ' Logo1Pixels is read row by row as a flat array of 64 x 128 flags. Pixel
                        ' row 2, column 5 is element 2 * 128 + 5 = 261. Each row becomes one
                        ' 128-character string of 0s and 1s.
                        For row As Integer = 0 To 63
                            tmpStr = ""
                            For col As Integer = 0 To 127
                                If Logo1Pixels(row * 128 + col) Then
                                    pix = "1"
                                Else
                                    pix = "0"

                                End If
                                tmpStr = tmpStr & pix
                            Next
                            ' Row r goes to entry 1099 + r, so the 64 rows fill entries 1099 to
                            ' 1162. These indexes do not add datLenCon.
                            fVXDatFiles.UpdateListLine(tmpStr, 1099 + row)

                        Next
                        ' Entries 1057 and 1058 hold the trade-enable and daylight-saving
                        ' checkboxes as "1" or "0".
                        If CB4312TradeEnable.Checked Then
                            fVXDatFiles.UpdateListLine("1", 1057 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1057 + datLenCon)
                        End If

                        If CB4312DST.Checked Then
                            fVXDatFiles.UpdateListLine("1", 1058 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1058 + datLenCon)
                        End If

                        ' Only index 0 writes "0" here. No selection (-1) writes "1", unlike the
                        ' <= 0 tests above.
                        If CB4312TimeFormat.SelectedIndex = 0 Then
                            fVXDatFiles.UpdateListLine("0", 1059 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1059 + datLenCon)

                        End If
                        ' A blank or non-numeric bell user is written as 65535.
                        If Trim(TB4312BellUser.Text) = "" Then
                            fVXDatFiles.UpdateListLine("65535", 1060 + datLenCon)
                        ElseIf IsNumeric(TB4312BellUser.Text) Then
                            ' Numeric text is stored as typed with no range check, so "12.5" or
                            ' "-3" reach the entry unchanged.
                            fVXDatFiles.UpdateListLine(TB4312BellUser.Text, 1060 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("65535", 1060 + datLenCon)
                        End If


                        ' Maps control steps to panel values. Speaker is 15 + (v-1)*5, so 1 gives
                        ' 15 and 10 gives 60. Mic is 15 + (v-1)*4, so 10 gives 51. Balance is 85 +
                        ' (v-1)*2, so 5 gives 93.
                        tmpStr = (15 + (NUD4312SPK.Value - 1) * 5).ToString
                        fVXDatFiles.UpdateListLine(tmpStr, 1061 + datLenCon)
                        tmpStr = (15 + (NUD4312Mic.Value - 1) * 4).ToString
                        fVXDatFiles.UpdateListLine(tmpStr, 1062 + datLenCon)
                        tmpStr = (85 + (NUD4312Balance.Value - 1) * 2).ToString
                        fVXDatFiles.UpdateListLine(tmpStr, 1063 + datLenCon)
                        ' The annunciation volume, and the LCD contrast below, are stored as the
                        ' raw control values with no step mapping.
                        tmpStr = NUD4312AnnunciationVol.Value.ToString
                        fVXDatFiles.UpdateListLine(tmpStr, 1064 + datLenCon)
                        ' Entry 1065 holds the leading-zero apartment checkbox as "1" or "0".
                        If CBLeadingZeroApt.Checked Then
                            fVXDatFiles.UpdateListLine("1", 1065 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1065 + datLenCon)
                        End If


                        tmpStr = NUDLCDContrast.Value.ToString
                        fVXDatFiles.UpdateListLine(tmpStr, 1066 + datLenCon)

                    ElseIf mnu4283.Checked Or mnu4384.Checked Then
                        ' The 4283 and 4384 write different lines. The 4283 sets Wiegand, prox
                        ' type and door code, and the 4384 only the primary camera. Both set fob
                        ' bytes below.
                        If mnu4283.Checked Then
                            ' Entries 1041, 1044 and 1045 follow the same "0" or "1" rule as for
                            ' the 4212.
                            If CBWiegand4283.SelectedIndex <= 0 Then
                                fVXDatFiles.UpdateListLine("0", 1041 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine("1", 1041 + datLenCon)
                            End If

                            If CBProxType4283.SelectedIndex <= 0 Then
                                fVXDatFiles.UpdateListLine("0", 1044 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine("1", 1044 + datLenCon)
                            End If

                            If CBDoorCode.SelectedIndex > 0 Then
                                fVXDatFiles.UpdateListLine("1", 1045 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine("0", 1045 + datLenCon)
                            End If
                        Else
                            ' Entry 1046, the primary camera flag, is written only for the 4384.
                            If CBPrimaryCamera.SelectedIndex > 0 Then
                                fVXDatFiles.UpdateListLine("1", 1046 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine("0", 1046 + datLenCon)
                            End If

                        End If
                        ' Same non-sequential mapping as for the 4212: index 1 gives "2", later
                        ' entries give "1".
                        If CBFobBytes4283.SelectedIndex <= 0 Then
                            fVXDatFiles.UpdateListLine("0", 1042 + datLenCon)
                        ElseIf CBFobBytes4283.SelectedIndex = 1 Then
                            fVXDatFiles.UpdateListLine("2", 1042 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("1", 1042 + datLenCon)
                        End If
                    ElseIf mnuCST2310.Checked Or mnuCST2210.Checked Then
                        ' Entry 1047 is the alarms flag for the CST2310 and CST2210.
                        If CBAlarms.SelectedIndex > 0 Then
                            fVXDatFiles.UpdateListLine("1", 1047 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1047 + datLenCon)
                        End If
                        ' Only indexes 0, 1 and 2 write entry 1048. No selection (-1), or any
                        ' later item, leaves the entry as it was.
                        If CBCallingMode.SelectedIndex = 1 Then
                            fVXDatFiles.UpdateListLine("1", 1048 + datLenCon)
                        ElseIf CBCallingMode.SelectedIndex = 2 Then
                            fVXDatFiles.UpdateListLine("2", 1048 + datLenCon)
                        ElseIf CBCallingMode.SelectedIndex = 0 Then
                            fVXDatFiles.UpdateListLine("0", 1048 + datLenCon)
                        End If
                        ' CBDoorCode is shared with the 4283 branch and fills entry 1045 the same
                        ' way.
                        If CBDoorCode.SelectedIndex > 0 Then
                            fVXDatFiles.UpdateListLine("1", 1045 + datLenCon)
                        Else
                            fVXDatFiles.UpdateListLine("0", 1045 + datLenCon)
                        End If
                        If mnuCST2210.Checked Then
                            ' These four CST2210 lines use fixed indexes 1067-1070 with no
                            ' datLenCon offset.
                            fVXDatFiles.UpdateListLine(NUDDeviceID.Value.ToString, 1067)
                            fVXDatFiles.UpdateListLine(NUDTransferID.Value.ToString, 1068)
                            If CBDisableDoorCalls.Checked Then
                                fVXDatFiles.UpdateListLine("1", 1069)
                            Else
                                fVXDatFiles.UpdateListLine("0", 1069)
                            End If
                            If CBIsolation.Checked Then
                                fVXDatFiles.UpdateListLine("1", 1070)
                            Else
                                fVXDatFiles.UpdateListLine("0", 1070)
                            End If
                        End If

                    ElseIf mnu2216R1.Checked Then
                        ' The 2216R1 writes eight relay times to entries 1049 to 1056, one text
                        ' box each.
                        Try
                            ' Relay times are held within 1 to 65535. Text that CInt cannot
                            ' convert writes 5.
                            If CInt(TB_2216_RLY1.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1049 + datLenCon)
                            ElseIf CInt(TB_2216_RLY1.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1049 + datLenCon)
                            Else
                                ' For example, "70000" writes "65535", "0" writes "1", "abc"
                                ' writes "5", and "30" is written as typed.
                                fVXDatFiles.UpdateListLine(TB_2216_RLY1.Text, 1049 + datLenCon)
                            End If
                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1049 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY2.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1050 + datLenCon)
                            ElseIf CInt(TB_2216_RLY2.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1050 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY2.Text, 1050 + datLenCon)
                            End If
                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1050 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY3.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1051 + datLenCon)
                            ElseIf CInt(TB_2216_RLY3.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1051 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY3.Text, 1051 + datLenCon)
                            End If

                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1051 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY4.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1052 + datLenCon)
                            ElseIf CInt(TB_2216_RLY4.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1052 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY4.Text, 1052 + datLenCon)
                            End If
                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1052 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY5.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1053 + datLenCon)
                            ElseIf CInt(TB_2216_RLY5.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1053 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY5.Text, 1053 + datLenCon)
                            End If

                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1053 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY6.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1054 + datLenCon)
                            ElseIf CInt(TB_2216_RLY6.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1054 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY6.Text, 1054 + datLenCon)
                            End If
                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1054 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY7.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1055 + datLenCon)
                            ElseIf CInt(TB_2216_RLY7.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1055 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY7.Text, 1055 + datLenCon)
                            End If
                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1055 + datLenCon)
                        End Try
                        Try
                            If CInt(TB_2216_RLY8.Text) > 65535 Then
                                fVXDatFiles.UpdateListLine("65535", 1056 + datLenCon)
                            ElseIf CInt(TB_2216_RLY8.Text) < 1 Then
                                fVXDatFiles.UpdateListLine("1", 1056 + datLenCon)
                            Else
                                fVXDatFiles.UpdateListLine(TB_2216_RLY8.Text, 1056 + datLenCon)
                            End If

                        Catch ex As Exception
                            fVXDatFiles.UpdateListLine("5", 1056 + datLenCon)
                        End Try


                    End If

                End If
            Catch ex As Exception

            End Try

            tmpStr = ""

            ' Each of the ten resident rows on screen is written to entry ID - 1, so ID 5 goes to
            ' entry 4. The name scans below read entries 0 to 997, so only residents with IDs 1 to
            ' 998 can be found by them.
            Try

                For x = 0 To 9

                    ' The ID fills columns 1 to 3, and the name scans read it back from there.
                    tmptxt = IDTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 3 - tmpLen
                    ' CInt throws on a blank or non-numeric ID, which also ends the pass through
                    ' the catch.
                    indexNo = CInt(tmptxt) - 1 + datLenCon
                    ' Space throws on a negative count. A field longer than its width (3 here)
                    ' therefore sends the whole loop to the catch, and later rows are not written
                    ' this pass. Layout: ID 3, apartment 6, phone 3, block 2, access code 6, name
                    ' 16, floor 3, enabled 1, then 16 lift-door flags, 56 characters in all.
                    tmpStr = tmptxt & Space(tmpLen)
                    ' The apartment fills columns 4 to 9. The name scans count a match only when
                    ' these columns are not blank.
                    tmptxt = AptNoTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 6 - tmpLen
                    tmpStr = tmpStr & tmptxt & Space(tmpLen)
                    ' Phone fills columns 10 to 12, block 13 to 14 and access code 15 to 20.
                    tmptxt = PhoneIDTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 3 - tmpLen
                    tmpStr = tmpStr & tmptxt & Space(tmpLen)

                    tmptxt = BlockIDTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 2 - tmpLen
                    tmpStr = tmpStr & tmptxt & Space(tmpLen)

                    tmptxt = AccessCodeTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 6 - tmpLen
                    tmpStr = tmpStr & tmptxt & Space(tmpLen)

                    ' The name fills columns 21 to 36. The scans below compare a user name against
                    ' exactly these columns, trimmed.
                    tmptxt = NameTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 16 - tmpLen
                    tmpStr = tmpStr & tmptxt & Space(tmpLen)

                    ' Copies each resident's current name into the code and prox rows whose
                    ' apartment matches. This has to run before the code and prox sections below,
                    ' because they look up the resident ID by CodeUser and ProxUser.
                    For y = 0 To 9
                        'Adjusled for buttons
                        If Trim(CodeApt(y).Text) = Trim(AptNoTB(x).Text) Then
                            ' If several resident rows share an apartment, the last one in the
                            ' loop sets the name. Two blank apartments also count as a match.
                            CodeUser(y).Text = NameTB(x).Text
                        End If
                        If Trim(ProxApt(y).Text) = Trim(AptNoTB(x).Text) Then
                            ProxUser(y).Text = NameTB(x).Text
                        End If

                    Next
                    ' The floor fills columns 37 to 39.
                    tmptxt = FloorTB(x).Text
                    tmpLen = tmptxt.Length
                    tmpLen = 3 - tmpLen
                    tmpStr = tmpStr & tmptxt & Space(tmpLen)

                    ' The enabled flag is column 40. LiftDoor1 to LiftDoor16 follow in columns
                    ' 41-56, in that order.
                    If AptEnabled(x).Checked Then
                        tmptxt = "1"
                    Else
                        tmptxt = "0"
                    End If
                    tmpStr = tmpStr & tmptxt
                    ' The flags are collected in tmptxt first. With only doors 1 and 3 checked it
                    ' becomes "1010000000000000".
                    If LiftDoor1(x).Checked Then
                        tmptxt = "1"
                    Else
                        tmptxt = "0"
                    End If
                    If LiftDoor2(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor3(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor4(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor5(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor6(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor7(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor8(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor9(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor10(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor11(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor12(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor13(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor14(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor15(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    If LiftDoor16(x).Checked Then
                        tmptxt = tmptxt & "1"
                    Else
                        tmptxt = tmptxt & "0"
                    End If
                    tmpStr = tmpStr & tmptxt


                    ' The record goes to the entry worked out from the ID before the fields were
                    ' built.
                    fVXDatFiles.UpdateListLine(tmpStr, indexNo)

                    tmpStr = ""


                Next
            Catch ex As Exception
                ' Only the failing row is overwritten with this marker, at the line it shows (its
                ' ID may be what failed). Earlier rows were already written, and later rows keep
                ' their old lines.
                tmpStr = "                    LINE CORRUPTED  "
                fVXDatFiles.UpdateListLine(tmpStr, aptVScrollBar.Value - 1 + x)
                tmpStr = ""
            End Try
            'Code ID Line
            If mnu4212.Checked Or mnu4312.Checked Then
                ' Code entries are rebuilt only for the 4212 and 4312. For other models this
                ' method leaves them untouched.
                tmpStr = ""
                Try
                    For x = 0 To 9
                        tmptxt = CodeID(x).Text
                        tmpLen = tmptxt.Length
                        tmpLen = 4 - tmpLen
                        ' For example, ID "12" is padded to "12  " and written at entry 1311.
                        indexNo = CInt(tmptxt) - 1 + aptFirstLineCon
                        tmpStr = tmptxt & Space(tmpLen)
                        tmptxt = ""
                        ' The user reference fills columns 5 to 7 of the code entry.
                        If Trim(CodeUser(x).Text) = "" Then

                            If Trim(CodeCode(x).Text) = "" Then
                                ' Three spaces keep the user field at its fixed width when the row
                                ' is empty.
                                tmptxt = "   "
                            Else
                                ' This reads the existing line before it is overwritten later in
                                ' this pass, so columns 5-7 carry over.
                                tmptxt = Mid(fVXDatFiles(indexNo), 5, 3) ' need to reinsert the lift number
                            End If
                            tmpStr = tmpStr & tmptxt
                        Else
                            ' The first entry of the user list is written as "TTT" in place of a
                            ' resident ID.
                            If CodeUser(x).SelectedIndex = 0 Then
                                tmptxt = "TTT"
                            Else
                                ' Scans resident entries 0 to 997 for the first one whose trimmed
                                ' name (columns 21 to 36) equals the user text and whose apartment
                                ' (columns 4 to 9) is not blank. Its trimmed ID from columns 1 to
                                ' 3 is taken. If nothing matches, tmptxt stays empty and the field
                                ' becomes three spaces.
                                For comparePLine As Integer = 1 To 998
                                    tmpStr1 = fVXDatFiles(comparePLine - 1)
                                    If Trim(Mid(tmpStr1, 21, 16)) = CodeUser(x).Text And Trim(Mid(tmpStr1, 4, 6)) <> "" Then
                                        tmptxt = Trim(Mid(tmpStr1, 1, 3))
                                        Exit For
                                    End If
                                Next
                            End If
                            tmpLen = tmptxt.Length
                            tmpLen = 3 - tmpLen
                            tmpStr = tmpStr & tmptxt & Space(tmpLen)
                        End If
                        ' The code fills columns 8 to 13.
                        tmptxt = CodeCode(x).Text
                        tmpLen = tmptxt.Length
                        tmpLen = 6 - tmpLen
                        tmpStr = tmpStr & tmptxt & Space(tmpLen)
                        ' Enable is the single character in column 14. The prox pass and
                        ' BuClearProx0_Click overwrite this same column.
                        If CodeEnable(x).Checked Then
                            tmptxt = "1"
                        Else
                            tmptxt = "0"
                        End If
                        tmpStr = tmpStr & tmptxt
                        ' A finished code entry is 14 characters: ID 4, user 3, code 6, enable 1.
                        fVXDatFiles.UpdateListLine(tmpStr, indexNo)
                        tmpStr = ""
                    Next
                Catch ex As Exception
                    ' Only the failing row is overwritten with this marker, at the line it shows
                    ' (its ID may be what failed). No further codes are written this pass.
                    tmpStr = "    ERROR                           "
                    fVXDatFiles.UpdateListLine(tmpStr, VScrollBarCode.Value - 1 + x + aptFirstLineCon)
                    tmpStr = ""

                End Try
            End If

            ' Prox entries are rebuilt for the 4212, 4283, 4384 and 4312. For the CST and UIM138
            ' models this method leaves them untouched.
            If mnu4212.Checked Or mnu4283.Checked Or mnu4384.Checked Or mnu4312.Checked Then
                tmpStr = ""
                Try
                    For x = 0 To 9
                        tmptxt = Trim(ProxID(x).Text)
                        ' Blank prox rows are skipped, whereas a blank code ID ends the code loop.
                        If Not (tmptxt = "") Then
                            tmpLen = tmptxt.Length
                            tmpLen = 4 - tmpLen
                            ' For example, ID "3" becomes "3   " and goes to entry 5002.
                            indexNo = CInt(tmptxt) - 1 + ProxFirstLineCon
                            tmpStr = tmptxt & Space(tmpLen)
                            tmptxt = ""
                            ' As for codes, the user reference fills columns 5 to 7.
                            If Trim(ProxUser(x).Text) = "" Then
                                If Trim(ProxCodeL(x).Text) = "" And Trim(ProxCodeU(x).Text) = "" Then
                                    tmptxt = "   "
                                Else
                                    ' Same carry-over as for codes. It runs when either half of
                                    ' the card code has text.
                                    tmptxt = Mid(fVXDatFiles(indexNo), 5, 3) ' need to reinsert the lift number
                                End If
                                tmpStr = tmpStr & tmptxt
                            Else
                                If ProxUser(x).SelectedIndex = 0 Then
                                    tmptxt = "TTT"
                                Else
                                    ' Same scan as for codes.
                                    For comparePLine As Integer = 1 To 998 ' global approach to the names
                                        tmpStr1 = fVXDatFiles(comparePLine - 1)
                                        If Trim(Mid(tmpStr1, 21, 16)) = ProxUser(x).Text And Trim(Mid(tmpStr1, 4, 6)) <> "" Then
                                            tmptxt = Trim(Mid(tmpStr1, 1, 3))
                                            Exit For
                                        End If
                                    Next
                                End If
                                tmpLen = tmptxt.Length
                                tmpLen = 3 - tmpLen
                                tmpStr = tmpStr & tmptxt & Space(tmpLen)
                            End If

                            ' In card-number mode the two halves are rebuilt from the card number
                            ' before they are written. Otherwise the typed halves are written
                            ' unchanged.
                            If RBEditByCardNo.Checked Then
                                ' A blank card number clears both halves, so the entry gets blank
                                ' code fields.
                                If Not (Trim(ProxCardNo(x).Text) = "") Then
                                    Try
                                        'Check for numerical
                                        If IsNumeric(ProxCardNo(x).Text) Then
                                            Dim i2 As UInt32 = 0
                                            Dim i3 As UInt16
                                            Dim i1 As Byte()
                                            Dim i4 As Byte()

                                            ' Splits the card number into two 16-bit halves. On
                                            ' little-endian Windows, bytes 0-1 form the low half
                                            ' and bytes 2-3 the high half. For example, 123456 = 1
                                            ' * 65536 + 57920 gives ProxCodeL "57920" and
                                            ' ProxCodeU "1". IsNumeric accepts some text that
                                            ' Convert still rejects: negative, fractional or above
                                            ' 4294967295. The empty catch then leaves both halves
                                            ' as they were.
                                            i2 = Convert.ToUInt32(ProxCardNo(x).Text)
                                            i1 = BitConverter.GetBytes(i2)
                                            i4 = New Byte() {0, 0}

                                            i4(0) = i1(0)
                                            i4(1) = i1(1)
                                            i3 = BitConverter.ToUInt16(i4, 0)
                                            ' The text boxes themselves are overwritten, so the
                                            ' screen shows the split values after the pass.
                                            ProxCodeL(x).Text = i3.ToString
                                            i4(0) = i1(2)
                                            i4(1) = i1(3)
                                            i3 = BitConverter.ToUInt16(i4, 0)
                                            ProxCodeU(x).Text = i3.ToString
                                        Else
                                            ' Non-numeric card text clears both halves and the W26
                                            ' box, so the line gets blank code fields.
                                            ProxW26(x).Text = ""
                                            ProxCodeL(x).Text = ""
                                            ProxCodeU(x).Text = ""
                                        End If
                                    Catch ex As Exception

                                    End Try
                                Else
                                    ProxCodeL(x).Text = ""
                                    ProxCodeU(x).Text = ""
                                End If

                            End If
                            ' The upper half fills columns 8 to 15 and the lower half 16 to 23.
                            ' The enable flag is therefore column 24 and the access code columns
                            ' 25 to 30.
                            tmptxt = ProxCodeU(x).Text
                            tmpLen = tmptxt.Length
                            tmpLen = 8 - tmpLen
                            tmpStr = tmpStr & tmptxt & Space(tmpLen)
                            tmptxt = ProxCodeL(x).Text
                            tmpLen = tmptxt.Length
                            tmpLen = 8 - tmpLen
                            tmpStr = tmpStr & tmptxt & Space(tmpLen)
                            If ProxEnable(x).Checked = True Then
                                tmptxt = "1"
                                ' When entry 1043 holds "1", the prox enable flag is also set in
                                ' column 14 of the code entry with the same ID. The 4283 and 4384
                                ' do not write entry 1043 in this method, so for them whatever it
                                ' already holds decides.
                                If Trim(Me.fVXDatFiles(1043)) = "1" Then
                                    ' Same ID in the other range: prox entry 5002 maps to code
                                    ' entry 5002 - 5000 + 1300 = 1302.
                                    tmpStr1 = fVXDatFiles(indexNo - ProxFirstLineCon + aptFirstLineCon)
                                    Mid(tmpStr1, 14, 1) = "1"
                                    ' The user reference (columns 5 to 7) of the prox line is
                                    ' copied into the code line. The code line is written back
                                    ' whole, so its other columns keep what the data already held.
                                    Mid(tmpStr1, 5, 3) = Mid(tmpStr, 5, 3)
                                    fVXDatFiles.UpdateListLine(tmpStr1, indexNo - ProxFirstLineCon + aptFirstLineCon)
                                End If
                            Else
                                tmptxt = "0"
                                ' This mirrors the enabled case, with "0" in column 14.
                                If Trim(Me.fVXDatFiles(1043)) = "1" Then
                                    tmpStr1 = fVXDatFiles(indexNo - ProxFirstLineCon + aptFirstLineCon)
                                    Mid(tmpStr1, 14, 1) = "0"
                                    Mid(tmpStr1, 5, 3) = Mid(tmpStr, 5, 3)
                                    fVXDatFiles.UpdateListLine(tmpStr1, indexNo - ProxFirstLineCon + aptFirstLineCon)
                                End If
                            End If
                            tmpStr = tmpStr & tmptxt
                            tmptxt = ProxAccessCode(x).Text
                            tmpLen = tmptxt.Length
                            tmpLen = 6 - tmpLen
                            tmpStr = tmpStr & tmptxt & Space(tmpLen)
                            ' Only these two models get the trailing user-text field.
                            If mnu4283.Checked Or mnu4384.Checked Then
                                tmptxt = ProxUserText(x).Text
                                tmpLen = tmptxt.Length
                                tmpLen = 20 - tmpLen
                                ' The user text fills columns 31 to 50 of the prox entry.
                                tmpStr = tmpStr & tmptxt & Space(tmpLen)
                            End If

                            ' The prox record goes to the entry worked out from its trimmed ID.
                            fVXDatFiles.UpdateListLine(tmpStr, indexNo)

                            tmpStr = ""
                        End If

                    Next
                Catch ex As Exception

                    ' As for codes, indexNo may still be the previous row's when CInt threw.
                    tmpStr = "    ERROR                           "
                    fVXDatFiles.UpdateListLine(tmpStr, indexNo)
                    tmpStr = ""

                End Try
            End If
        End If

    End Sub
End Class
