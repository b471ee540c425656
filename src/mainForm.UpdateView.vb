' Refreshes every control on the main form from the records in fVXDatFiles, which is indexed like
' an array of fixed-width strings. Three ten-row grids are filled first: apartments, codes and
' proximity fobs. Each grid is windowed by its own scroll bar and offset into the record store,
' and code and fob rows look up their apartment record through a three-character reference.
' Settings records from 1008 upward then fill the operator pages, and most of these reads fall
' back to a default when they throw. Last, a system type is chosen if none is checked, and the
' connection status and window title are updated.
Imports System.Text

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The method only reads records and never assigns to fVXDatFiles. The grid row index scount
    ''' runs from 0 to 9 and advances in a Finally, so a failing record leaves its own row partly
    ''' filled but never shifts the rows below it. A failure outside the per-row and per-setting
    ''' guards reaches the outer Catch, which shows a file error and skips every later setting. The
    ''' title bar is still rebuilt afterwards.
    ''' </summary>
    Sub UpdateView()
        Dim i, j As Integer
        Dim lstring As String = ""
        Dim cvalue As Integer = 0
        Dim data As String = ""
        Dim scvalue As Integer
        ' These are the record offsets for the three grids: apartment rows start at record 0
        ' (scvaluea), code rows at 1300 (scvaluef) and fob rows at 5000 (scvaluep). They are reset
        ' before each grid, and the fob loop also reads the code record at the same position
        ' through scvaluef.
        Dim scvaluef As Integer = 1300
        Dim scvaluep As Integer = 5000
        Dim scvaluea As Integer
        Dim scount As Integer = 0
        Dim itemp As String

        Try
            scvalue = 0
            scvaluef = 1300
            scvaluep = 5000
            scvaluea = 0
            scount = 0

            ' The grid shows ten rows, and the window starts one below the scroll bar value. Value
            ' 1 shows records 0 to 9, and Value 11 shows records 10 to 19.
            For i = aptVScrollBar.Value - 1 To aptVScrollBar.Value + 8
                Try

                    ' Apartment record layout by 1-based character: 1-3 ID, 4-9 apartment number,
                    ' 10-12 phone ID, 13-14 block ID, 15-20 access code, 21-36 name, 37-39 floor,
                    ' 40 enabled flag, 41-56 sixteen lift door flags.
                    itemp = fVXDatFiles(i + scvaluea)
                    IDTB(scount).Text = Trim(Mid(itemp, 1, 3))
                    AptNoTB(scount).Text = Trim(Mid(itemp, 4, 6))
                    PhoneIDTB(scount).Text = Trim(Mid(itemp, 10, 3))
                    BlockIDTB(scount).Text = Trim(Mid(itemp, 13, 2))
                    AccessCodeTB(scount).Text = Trim(Mid(itemp, 15, 6))
                    ' Only trailing spaces are removed from the name, so any leading spaces stay,
                    ' unlike the other fields, which are fully trimmed.
                    NameTB(scount).Text = Mid(itemp, 21, 16).TrimEnd(" ")
                    ' A record that ends at the name has no floor or flags, so it shows an empty
                    ' floor and counts as enabled.
                    If itemp.Length <= 36 Then
                        FloorTB(scount).Text = ""
                        AptEnabled(scount).Checked = True
                    Else
                        ' A record of exactly 40 characters carries a floor and an enable flag but
                        ' no lift door flags. The lift door boxes for this row therefore keep
                        ' whatever they showed before.
                        If itemp.Length = 40 Then
                            FloorTB(scount).Text = Trim(Mid(itemp, 37, 3))
                            If Mid(itemp, 40, 1) = "0" Then
                                AptEnabled(scount).Checked = False
                            Else
                                AptEnabled(scount).Checked = True
                            End If
                        Else
                            ' Any other length over 36 is read with the full layout. Mid returns
                            ' an empty string past the end, so a missing enable flag counts as
                            ' enabled and missing door flags read as unchecked. For example, a
                            ' 45-character record sets doors 1 to 5 from its data and clears doors
                            ' 6 to 16.
                            FloorTB(scount).Text = Trim(Mid(itemp, 37, 3))
                            If Mid(itemp, 40, 1) = "0" Then
                                AptEnabled(scount).Checked = False
                            Else
                                AptEnabled(scount).Checked = True
                            End If
                            ' Each lift door flag is checked only for the character 1, and any
                            ' other character clears it.
                            If Mid(itemp, 41, 1) = "1" Then
                                LiftDoor1(scount).Checked = True
                            Else
                                LiftDoor1(scount).Checked = False
                            End If
                            If Mid(itemp, 42, 1) = "1" Then
                                LiftDoor2(scount).Checked = True
                            Else
                                LiftDoor2(scount).Checked = False
                            End If
                            If Mid(itemp, 43, 1) = "1" Then
                                LiftDoor3(scount).Checked = True
                            Else
                                LiftDoor3(scount).Checked = False
                            End If
                            If Mid(itemp, 44, 1) = "1" Then
                                LiftDoor4(scount).Checked = True
                            Else
                                LiftDoor4(scount).Checked = False
                            End If
                            If Mid(itemp, 45, 1) = "1" Then
                                LiftDoor5(scount).Checked = True
                            Else
                                LiftDoor5(scount).Checked = False
                            End If
                            If Mid(itemp, 46, 1) = "1" Then
                                LiftDoor6(scount).Checked = True
                            Else
                                LiftDoor6(scount).Checked = False
                            End If
                            If Mid(itemp, 47, 1) = "1" Then
                                LiftDoor7(scount).Checked = True
                            Else
                                LiftDoor7(scount).Checked = False
                            End If
                            If Mid(itemp, 48, 1) = "1" Then
                                LiftDoor8(scount).Checked = True
                            Else
                                LiftDoor8(scount).Checked = False
                            End If
                            If Mid(itemp, 49, 1) = "1" Then
                                LiftDoor9(scount).Checked = True
                            Else
                                LiftDoor9(scount).Checked = False
                            End If
                            If Mid(itemp, 50, 1) = "1" Then
                                LiftDoor10(scount).Checked = True
                            Else
                                LiftDoor10(scount).Checked = False
                            End If
                            If Mid(itemp, 51, 1) = "1" Then
                                LiftDoor11(scount).Checked = True
                            Else
                                LiftDoor11(scount).Checked = False
                            End If
                            If Mid(itemp, 52, 1) = "1" Then
                                LiftDoor12(scount).Checked = True
                            Else
                                LiftDoor12(scount).Checked = False
                            End If
                            If Mid(itemp, 53, 1) = "1" Then
                                LiftDoor13(scount).Checked = True
                            Else
                                LiftDoor13(scount).Checked = False
                            End If
                            If Mid(itemp, 54, 1) = "1" Then
                                LiftDoor14(scount).Checked = True
                            Else
                                LiftDoor14(scount).Checked = False
                            End If
                            If Mid(itemp, 55, 1) = "1" Then
                                LiftDoor15(scount).Checked = True
                            Else
                                LiftDoor15(scount).Checked = False
                            End If
                            If Mid(itemp, 56, 1) = "1" Then
                                LiftDoor16(scount).Checked = True
                            Else
                                LiftDoor16(scount).Checked = False
                            End If
                        End If
                    End If

                Catch ex As Exception

                Finally
                    ' Advancing scount in Finally keeps grid rows aligned with record positions,
                    ' even when reading or parsing a record throws partway through the row.
                    scount = scount + 1

                End Try
            Next i

            ' The user drop-downs of the code and fob grids are rebuilt only when apartment names
            ' have changed and no scroll is in progress. The flag is then cleared so later
            ' refreshes skip this work. This runs before the code and fob loops below, which then
            ' set Text on the rebuilt lists.
            If ApartmentNameChange = True And ScrollingProcess = False Then
                For i = 0 To 9
                    CodeUser(i).Items.Clear()
                    ProxUser(i).Items.Clear()
                Next
                For j = 0 To 9
                    ' Each list starts with the localized Trade entry, which matches the TTT
                    ' reference used by code and fob records.
                    CodeUser(j).Items.Add(RM.GetString("Trade", culture))
                    ProxUser(j).Items.Add(RM.GetString("Trade", culture))
                Next
                ' The loop scans apartment records 0 to 997 and adds the fully trimmed name of
                ' each record whose apartment number is not blank. Records with a blank number are
                ' skipped, so list positions do not match record numbers.
                For k = 1 To 998
                    data = fVXDatFiles(k - 1)
                    If Trim(Mid(data, 4, 6)) <> "" Then
                        'data name will be added to the usr dropdown combo box
                        For idx = 0 To 9
                            CodeUser(idx).Items.Add(Trim(Mid(data, 21, 16)))
                            ProxUser(idx).Items.Add(Trim(Mid(data, 21, 16)))
                        Next
                    End If
                Next
                ApartmentNameChange = False
            End If

            scvalue = 0
            scvaluef = 1300
            scvaluep = 5000
            scvaluea = 0
            scount = 0

            Dim wharray() As Byte

            Dim bharray() As Byte
            Dim newharray() As Byte

            ' The code grid uses the same ten-row window, reading records from 1300. Layout: 1-4
            ' ID, 5-7 apartment reference, 8-13 code, 14 enable flag.
            For i = VScrollBarCode.Value - 1 To VScrollBarCode.Value + 8
                ' The apartment box is cleared first because the branches below set it only in
                ' some cases.
                CodeApt(scount).Text = ""
                Try

                    itemp = fVXDatFiles(i + scvaluef)
                    CodeID(scount).Text = Trim(Mid(itemp, 1, 4))
                    ' data starts as fifty spaces, so a non-numeric reference gives blank user and
                    ' apartment text through the same Mid calls, without any lookup.
                    data = Space(50)
                    ' The reference is either TTT for a trade code or a 1-based apartment record
                    ' number. TTT shows the localized Trade text in both the user and apartment
                    ' columns.
                    If IsNumeric(Trim(Mid(itemp, 5, 3))) = True Or Trim(Mid(itemp, 5, 3)) = "TTT" Then
                        If Trim(Mid(itemp, 5, 3)) = "TTT" Then
                            CodeUser(scount).Text = RM.GetString("Trade", culture)
                            CodeApt(scount).Text = RM.GetString("Trade", culture)
                        Else
                            ' The 1-based reference is converted to a 0-based record index.
                            ' Reference 12 reads apartment record 11, taking the name from
                            ' characters 21-36 and the apartment number from 4-9.
                            data = fVXDatFiles(CInt(Trim(Mid(itemp, 5, 3))) - 1)
                            CodeUser(scount).Text = Trim(Mid(data, 21, 16))

                            If data <> "" Then
                                CodeApt(scount).Text = Trim(Mid(data, 4, 6))
                            End If
                        End If
                    Else
                        CodeUser(scount).Text = Trim(Mid(data, 21, 16))
                        CodeApt(scount).Text = Trim(Mid(data, 4, 6))
                    End If
                    CodeCode(scount).Text = Trim(Mid(itemp, 8, 6))
                    ' Only the character 1 enables the code.
                    If Mid(itemp, 14, 1) = "1" Then
                        CodeEnable(scount).Checked = True
                    Else
                        CodeEnable(scount).Checked = False
                    End If


                Catch ex As Exception

                Finally
                    scount = scount + 1

                End Try
            Next i

            scvalue = 0
            scvaluef = 1300
            scvaluep = 5000
            scvaluea = 0
            scount = 0

            ' The fob grid uses the same window, reading records from 5000. Layout: 1-4 ID, 5-7
            ' apartment reference, 8-15 upper code, 16-23 lower code, 24 enable flag, 25-30 access
            ' code, 31-50 user text.
            For i = VScrollBarProx.Value - 1 To VScrollBarProx.Value + 8
                ProxApt(scount).Text = ""

                ' Which derived fields are cleared depends on the edit mode. Editing by card
                ' number keeps the card number box and clears the two code boxes; otherwise the
                ' card number box is cleared. The Wiegand text is cleared in both modes.
                If RBEditByCardNo.Checked Then
                    ProxCodeL(scount).Text = ""
                    ProxCodeU(scount).Text = ""
                Else
                    ProxCardNo(scount).Text = ""
                End If
                ProxW26(scount).Text = ""
                Try

                    itemp = fVXDatFiles(i + scvaluep)
                    ProxAccessCode(scount).Text = Trim(Mid(itemp, 25, 6))
                    ' The user text column applies only to the 4283 and 4384 systems, and only
                    ' full 50-character records carry it. With other systems this box is left
                    ' untouched.
                    If mnu4283.Checked Or mnu4384.Checked Then
                        If itemp.Length = 50 Then
                            ProxUserText(scount).Text = Trim(Mid(itemp, 31, 20))
                        Else
                            ProxUserText(scount).Text = ""
                        End If

                    End If
                    ProxID(scount).Text = Trim(Mid(itemp, 1, 4))
                    data = Space(50)
                    ' This uses the same TTT or apartment reference lookup as the code grid,
                    ' filling the fob row's user and apartment columns.
                    If IsNumeric(Trim(Mid(itemp, 5, 3))) = True Or Trim(Mid(itemp, 5, 3)) = "TTT" Then
                        If Trim(Mid(itemp, 5, 3)) = "TTT" Then
                            ProxUser(scount).Text = RM.GetString("Trade", culture)
                            ProxApt(scount).Text = RM.GetString("Trade", culture)
                        Else
                            data = fVXDatFiles(CInt(Trim(Mid(itemp, 5, 3))) - 1)
                            ProxUser(scount).Text = Trim(Mid(data, 21, 16))

                            If data <> "" Then
                                ProxApt(scount).Text = Trim(Mid(data, 4, 6))
                            End If
                        End If
                    Else
                        ProxUser(scount).Text = Trim(Mid(data, 21, 16))
                        ProxApt(scount).Text = Trim(Mid(data, 4, 6))
                    End If

                    ' The upper and lower codes are written in both edit modes, replacing any
                    ' blanks set above.
                    ProxCodeU(scount).Text = Trim(Mid(itemp, 8, 8))
                    ProxCodeL(scount).Text = Trim(Mid(itemp, 16, 8))

                    ' With security level index 1, the enable state comes from the code record at
                    ' the same row position (offset 1300, character 14) instead of the fob's own
                    ' flag at character 24. CBSecurityLevel is only set further down in this
                    ' method, so this test sees the value from before the current refresh.
                    If CBSecurityLevel.SelectedIndex = 1 Then
                        itemp = fVXDatFiles(i + scvaluef)
                        If Mid(itemp, 14, 1) = "1" Then
                            ProxEnable(scount).Checked = True
                        Else
                            ProxEnable(scount).Checked = False
                        End If

                    Else
                        If Mid(itemp, 24, 1) = "1" Then
                            ProxEnable(scount).Checked = True
                        Else
                            ProxEnable(scount).Checked = False
                        End If
                    End If
                    ' Derived fields are built only when a lower code exists. Any conversion
                    ' failure is caught by the inner Catch, leaving the derived boxes as they were
                    ' cleared or set above.
                    If Trim(ProxCodeL(scount).Text) <> "" Then
                        Try
                            If Trim(ProxCodeU(scount).Text) <> "" Then

                                ' The Wiegand text shows only the low byte of the upper code,
                                ' followed by the lower code as stored. Upper 12 with lower 34567
                                ' gives 12 34567, while an upper code of 300 shows as 44.
                                wharray = System.BitConverter.GetBytes(CInt(ProxCodeU(scount).Text))
                                ProxW26(scount).Text = wharray(0).ToString & " " & ProxCodeL(scount).Text

                            Else
                                wharray = System.BitConverter.GetBytes(CInt(0))
                                ProxW26(scount).Text = "0" & " " & ProxCodeL(scount).Text

                            End If


                            ' The card number packs the low 16 bits of each code little-endian
                            ' into four bytes, lower code first. For upper 12 and lower 34567 the
                            ' bytes are 07 87 0C 00, read back as 12 × 65536 + 34567 = 820999.
                            bharray = System.BitConverter.GetBytes(CInt(ProxCodeL(scount).Text))
                            newharray = New Byte(3) {}
                            newharray(0) = bharray(0)
                            If bharray.Count > 1 Then

                                newharray(1) = bharray(1)
                            End If
                            newharray(2) = wharray(0)
                            If wharray.Count > 1 Then

                                newharray(3) = wharray(1)
                            End If

                            ProxCardNo(scount).Text = System.BitConverter.ToUInt32(newharray, 0).ToString
                        Catch ex As Exception

                        End Try
                    Else
                        ' Without a lower code, both derived fields are blank.
                        ProxW26(scount).Text = ""
                        ProxCardNo(scount).Text = ""

                    End If

                Catch ex As Exception

                Finally
                    scount = scount + 1

                End Try
            Next i

            ' operator menu items

            Try
                ' Record 1014 feeds the master code on all three operator pages, and if reading it
                ' throws, each page shows 111111.
                TBMasterCode.Text = Trim(fVXDatFiles(1014))
                TBMasterCode4212.Text = Trim(fVXDatFiles(1014))
                TBMasterCode4283.Text = Trim(fVXDatFiles(1014))

            Catch ex As Exception
                TBMasterCode.Text = "111111"
                TBMasterCode4212.Text = "111111"
                TBMasterCode4283.Text = "111111"
            End Try

            Try
                ' The trade code fills two pages, and a failure leaves both unchanged.
                TBTradeCode.Text = Trim(fVXDatFiles(1009))
                TBTradeCode4212.Text = Trim(fVXDatFiles(1009))

            Catch ex As Exception
            End Try


            Try
                ' Record 1012 holds a language name that is matched exactly. The first five
                ' languages use the same index on CBLanguage and CBLanguage4212. The others set
                ' CBLanguage to 0 and use indices 6 to 13 on CBLanguage4212 only. CBLanguage2310
                ' changes only for Spanish (1) and for unmatched names (0), keeping its previous
                ' index for the rest.
                lstring = Trim(fVXDatFiles(1012))
                If lstring = "Italian" Then
                    CBLanguage.SelectedIndex = 1
                    CBLanguage4212.SelectedIndex = 1
                ElseIf lstring = "Spanish" Then
                    CBLanguage.SelectedIndex = 2
                    CBLanguage4212.SelectedIndex = 2
                    CBLanguage2310.SelectedIndex = 1
                ElseIf lstring = "Portugeuse" Then
                    CBLanguage.SelectedIndex = 3
                    CBLanguage4212.SelectedIndex = 3
                ElseIf lstring = "French" Then
                    CBLanguage.SelectedIndex = 4
                    CBLanguage4212.SelectedIndex = 4
                ElseIf lstring = "German" Then
                    CBLanguage.SelectedIndex = 5
                    CBLanguage4212.SelectedIndex = 5
                ElseIf lstring = "Czech" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 6
                ElseIf lstring = "Croatian" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 7
                ElseIf lstring = "Danish" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 8
                ElseIf lstring = "Polish" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 9
                ElseIf lstring = "Slovenian" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 10
                ElseIf lstring = "Dutch" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 11
                ElseIf lstring = "Norwegian" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 12
                ElseIf lstring = "Hebrew" Then
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 13
                Else
                    CBLanguage.SelectedIndex = 0
                    CBLanguage4212.SelectedIndex = 0
                    CBLanguage2310.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBLanguage.SelectedIndex = 0
                CBLanguage4212.SelectedIndex = 0
                CBLanguage2310.SelectedIndex = 0
            End Try

            Try
                ' The door number comes from record 1011. For the 4312 and 4212 systems, values
                ' above 9 drop by 9 and others by 1, so 12 selects index 3 and 5 selects index 4.
                ' Other systems use the value minus 1 on two lists. A non-numeric or out-of-range
                ' value resets all three lists to 0.
                If mnu4312.Checked Or mnu4212.Checked Then
                    If CInt(Trim(fVXDatFiles(1011))) > 9 Then
                        CBDoorNo4212.SelectedIndex = CInt(Trim(fVXDatFiles(1011))) - 9
                    Else
                        CBDoorNo4212.SelectedIndex = CInt(Trim(fVXDatFiles(1011))) - 1
                    End If

                Else
                    CBDoorNo.SelectedIndex = CInt(Trim(fVXDatFiles(1011))) - 1
                    CBDoorNo4283.SelectedIndex = CInt(Trim(fVXDatFiles(1011))) - 1
                End If
            Catch ex As Exception
                CBDoorNo.SelectedIndex = 0
                CBDoorNo4212.SelectedIndex = 0
                CBDoorNo4283.SelectedIndex = 0
            End Try


            Try
                ' Speech playback maps None to 0 and Individual to 1. Anything else, including a
                ' blank record, gives 2 on all three lists.
                lstring = Trim(fVXDatFiles(1013))
                If lstring = "None" Then
                    CBSpeechPlayback.SelectedIndex = 0
                    CBSpeechPlayback4212.SelectedIndex = 0
                    CBSpeechPlaybackUIM138.SelectedIndex = 0
                ElseIf lstring = "Individual" Then
                    CBSpeechPlayback.SelectedIndex = 1
                    CBSpeechPlayback4212.SelectedIndex = 1
                    CBSpeechPlaybackUIM138.SelectedIndex = 1
                Else
                    CBSpeechPlayback.SelectedIndex = 2
                    CBSpeechPlayback4212.SelectedIndex = 2
                    CBSpeechPlaybackUIM138.SelectedIndex = 2
                End If

            Catch ex As Exception
                CBSpeechPlayback.SelectedIndex = 2
                CBSpeechPlayback4212.SelectedIndex = 2
                CBSpeechPlaybackUIM138.SelectedIndex = 2
            End Try


            Try
                ' For door mode, only the exact word Main selects index 1.
                lstring = Trim(fVXDatFiles(1020))
                If lstring = "Main" Then
                    CBDoorMode.SelectedIndex = 1
                    CBDoorMode4212.SelectedIndex = 1
                    CBDoorMode4283.SelectedIndex = 1
                Else
                    CBDoorMode.SelectedIndex = 0
                    CBDoorMode4212.SelectedIndex = 0
                    CBDoorMode4283.SelectedIndex = 0

                End If

            Catch ex As Exception
                CBDoorMode.SelectedIndex = 0
                CBDoorMode4212.SelectedIndex = 0
                CBDoorMode4283.SelectedIndex = 0
            End Try


            ' All ten block ID boxes are re-enabled on every refresh.
            For i = 0 To 9
                BlockIDTB(i).Enabled = True
            Next

            Try
                ' Master/slave comes from record 1010. On the CST2210, the 4283 list is offset by
                ' one: Master maps to 1 and Slave to 2 there, while the other two lists use 0 and
                ' 1. On other systems only Slave selects index 1. Unmatched values select 0 on
                ' every list.
                If mnuCST2210.Checked Then
                    lstring = Trim(fVXDatFiles(1010))
                    If lstring = "Master" Then
                        CBMasterSlave.SelectedIndex = 0
                        CBMasterSlave4212.SelectedIndex = 0
                        CBMasterSlave4283.SelectedIndex = 1

                    ElseIf lstring = "Slave" Then
                        CBMasterSlave.SelectedIndex = 1
                        CBMasterSlave4212.SelectedIndex = 1
                        CBMasterSlave4283.SelectedIndex = 2
                    Else

                        CBMasterSlave.SelectedIndex = 0
                        CBMasterSlave4212.SelectedIndex = 0
                        CBMasterSlave4283.SelectedIndex = 0

                    End If
                Else
                    lstring = Trim(fVXDatFiles(1010))
                    If lstring = "Slave" Then
                        CBMasterSlave.SelectedIndex = 1
                        CBMasterSlave4212.SelectedIndex = 1
                        CBMasterSlave4283.SelectedIndex = 1

                    Else

                        CBMasterSlave.SelectedIndex = 0
                        CBMasterSlave4212.SelectedIndex = 0
                        CBMasterSlave4283.SelectedIndex = 0

                    End If

                End If

            Catch ex As Exception
                CBMasterSlave.SelectedIndex = 0
                CBMasterSlave4212.SelectedIndex = 0
                CBMasterSlave4283.SelectedIndex = 0
            End Try

            Try
                ' The series maps 316XSeries to 1, 900Series to 2 and anything else to 0.
                lstring = Trim(fVXDatFiles(1018))
                If lstring = "316XSeries" Then
                    CBSeries.SelectedIndex = 1
                ElseIf lstring = "900Series" Then
                    CBSeries.SelectedIndex = 2
                Else
                    CBSeries.SelectedIndex = 0

                End If

            Catch ex As Exception
                CBSeries.SelectedIndex = 0

            End Try

            ' operator menu items
            ' 1 region

            Try
                ' The lock time comes from record 1016 with a fallback of 5, and the speech time
                ' below comes from record 1015 with a fallback of 30.
                TBLock.Text = Trim(fVXDatFiles(1016))
                TBLock4212.Text = Trim(fVXDatFiles(1016))
                TBLock4283.Text = Trim(fVXDatFiles(1016))

            Catch ex As Exception
                TBLock.Text = "5"
                TBLock4212.Text = "5"
                TBLock4283.Text = "5"
            End Try

            Try
                TBSpeech.Text = Trim(fVXDatFiles(1015))
                TBSpeech4212.Text = Trim(fVXDatFiles(1015))
                TBSpeech4283.Text = Trim(fVXDatFiles(1015))
            Catch ex As Exception
                TBSpeech.Text = "30"
                TBSpeech4212.Text = "30"
                TBSpeech4283.Text = "30"
            End Try

            Try
                ' The ring time comes from record 1019. Values up to 60 select the value minus 1
                ' as the index, so 30 selects 29. Blank, non-numeric or larger values select 5.
                If Trim(fVXDatFiles(1019)) = "" Or IsNumeric(Trim(fVXDatFiles(1019))) = False Then
                    CBRingTime.SelectedIndex = 5
                Else
                    If CInt(Trim(fVXDatFiles(1019))) < 61 Then
                        CBRingTime.SelectedIndex = CInt(Trim(fVXDatFiles(1019))) - 1
                    Else
                        CBRingTime.SelectedIndex = 5
                    End If

                End If
            Catch ex As Exception
                CBRingTime.SelectedIndex = 5
            End Try
            Try
                ' The same record also drives the 4212 calling time, which accepts values up to
                ' 120 and otherwise shows 45. The integer is converted implicitly to the text
                ' box's string.
                If Trim(fVXDatFiles(1019)) = "" Or IsNumeric(Trim(fVXDatFiles(1019))) = False Then
                    TB4212CallingTime.Text = 45
                Else
                    If CInt(Trim(fVXDatFiles(1019))) < 121 Then
                        TB4212CallingTime.Text = CInt(Trim(fVXDatFiles(1019)))

                    Else
                        TB4212CallingTime.Text = 45
                    End If


                End If
            Catch ex As Exception
                TB4212CallingTime.Text = 45
            End Try
            Try

                ' Two-line texts are stored as one record made of 16-character halves. Characters
                ' 1-16 form the first line and 17-32 the second, each with only trailing spaces
                ' removed. Records 1008 and 1017 hold the logo lines and 1021 to 1025 the TBA1 to
                ' TBA5 pairs. A failure skips the remaining boxes in this block.
                TBLogo1A.Text = Mid((fVXDatFiles(1008)), 1, 16).TrimEnd(" ")
                TBLogo1B.Text = Mid((fVXDatFiles(1008)), 17, 16).TrimEnd(" ")
                TBLogo2A.Text = Mid((fVXDatFiles(1017)), 1, 16).TrimEnd(" ")
                TBLogo2B.Text = Mid((fVXDatFiles(1017)), 17, 16).TrimEnd(" ")
                TBA1L1.Text = Mid((fVXDatFiles(1021)), 1, 16).TrimEnd(" ")
                TBA1L2.Text = Mid((fVXDatFiles(1021)), 17, 16).TrimEnd(" ")
                TBA2L1.Text = Mid((fVXDatFiles(1022)), 1, 16).TrimEnd(" ")
                TBA2L2.Text = Mid((fVXDatFiles(1022)), 17, 16).TrimEnd(" ")
                TBA3L1.Text = Mid((fVXDatFiles(1023)), 1, 16).TrimEnd(" ")
                TBA3L2.Text = Mid((fVXDatFiles(1023)), 17, 16).TrimEnd(" ")
                TBA4L1.Text = Mid((fVXDatFiles(1024)), 1, 16).TrimEnd(" ")
                TBA4L2.Text = Mid((fVXDatFiles(1024)), 17, 16).TrimEnd(" ")
                TBA5L1.Text = Mid((fVXDatFiles(1025)), 1, 16).TrimEnd(" ")
                TBA5L2.Text = Mid((fVXDatFiles(1025)), 17, 16).TrimEnd(" ")

            Catch ex As Exception

            End Try

            ' operator menu items two region
            Try
                ' Records 1008 and 1017 are shown here again as single, fully trimmed lines,
                ' together with records 1033 to 1035. If one read fails, the boxes after it stay
                ' unchanged.
                TBLine1.Text = Trim(fVXDatFiles(1008))
                TBLine2.Text = Trim(fVXDatFiles(1017))
                TBLine3.Text = Trim(fVXDatFiles(1033))
                TBHomeSwitch.Text = Trim(fVXDatFiles(1034))
                TBAdminCode.Text = Trim(fVXDatFiles(1035))
            Catch ex As Exception

            End Try

            Try
                ' For date format, only US selects index 1.
                lstring = Trim(fVXDatFiles(1036))
                If lstring = "US" Then
                    CBDateFormat.SelectedIndex = 1
                Else
                    CBDateFormat.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBDateFormat.SelectedIndex = 0
            End Try

            Try
                lstring = Trim(fVXDatFiles(1037))
                ' Records 1037 to 1046 hold single-character flags, and only 1 turns a setting on.
                ' A read failure selects the off state.
                If lstring = "1" Then
                    CBMode.SelectedIndex = 1
                Else
                    CBMode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBMode.SelectedIndex = 0
            End Try

            Try
                lstring = Trim(fVXDatFiles(1038))
                If lstring = "1" Then
                    CBRFID.Checked = True
                Else
                    CBRFID.Checked = False
                End If

            Catch ex As Exception
                CBRFID.Checked = False
            End Try

            Try
                lstring = Trim(fVXDatFiles(1039))
                If lstring = "1" Then
                    CBHome2.Checked = True
                Else
                    CBHome2.Checked = False
                End If

            Catch ex As Exception
                CBHome2.Checked = False
            End Try

            Try
                lstring = Trim(fVXDatFiles(1040))
                If lstring = "1" Then
                    CBDirectCall.Checked = True
                Else
                    CBDirectCall.Checked = False
                End If

            Catch ex As Exception
                CBDirectCall.Checked = False
            End Try

            Try
                lstring = Trim(fVXDatFiles(1041))
                If lstring = "1" Then
                    CBWiegand.SelectedIndex = 1
                    CBWiegand4283.SelectedIndex = 1
                Else
                    CBWiegand.SelectedIndex = 0
                    CBWiegand4283.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBWiegand.SelectedIndex = 0
                CBWiegand4283.SelectedIndex = 0
            End Try

            Try
                ' Fob bytes maps in reverse order: 1 selects index 2, 2 selects index 1, and
                ' anything else selects 0.
                lstring = Trim(fVXDatFiles(1042))
                If lstring = "1" Then
                    CBFobBytes.SelectedIndex = 2
                    CBFobBytes4283.SelectedIndex = 2
                Else
                    If lstring = "2" Then
                        CBFobBytes.SelectedIndex = 1
                        CBFobBytes4283.SelectedIndex = 1
                    Else
                        CBFobBytes.SelectedIndex = 0
                        CBFobBytes4283.SelectedIndex = 0
                    End If
                End If

            Catch ex As Exception
                CBFobBytes.SelectedIndex = 0
                CBFobBytes4283.SelectedIndex = 0
            End Try
            Try
                ' The security level set here is what the fob grid reads on the next refresh to
                ' choose where its enable flag comes from.
                lstring = Trim(fVXDatFiles(1043))
                If lstring = "1" Then
                    CBSecurityLevel.SelectedIndex = 1
                Else
                    CBSecurityLevel.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBSecurityLevel.SelectedIndex = 0
            End Try
            Try
                lstring = Trim(fVXDatFiles(1044))
                If lstring = "1" Then
                    CBProxType.SelectedIndex = 1
                    CBProxType4283.SelectedIndex = 1
                Else
                    CBProxType.SelectedIndex = 0
                    CBProxType4283.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBProxType.SelectedIndex = 0
                CBProxType4283.SelectedIndex = 0
            End Try

            Try
                lstring = Trim(fVXDatFiles(1045))
                If lstring = "1" Then
                    CBDoorCode.SelectedIndex = 1
                Else
                    CBDoorCode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBDoorCode.SelectedIndex = 0
            End Try

            Try
                ' Record 1045 drives both the door code list and the 4212 lock command list.
                lstring = Trim(fVXDatFiles(1045))
                If lstring = "1" Then
                    CB4212LockCommand.SelectedIndex = 1
                Else
                    CB4212LockCommand.SelectedIndex = 0
                End If

            Catch ex As Exception
                CB4212LockCommand.SelectedIndex = 0
            End Try

            Try
                lstring = Trim(fVXDatFiles(1046))
                If lstring = "1" Then
                    CBPrimaryCamera.SelectedIndex = 1
                Else
                    CBPrimaryCamera.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBPrimaryCamera.SelectedIndex = 0
            End Try

            ' Alarms and calling mode apply only to the CST2310 and CST2210. On the CST2210 only
            ' values 0 and 1 are recognized, while the CST2310 also accepts 2.
            If mnuCST2310.Checked Or mnuCST2210.Checked Then
                Try
                    lstring = Trim(fVXDatFiles(1047))
                    If lstring = "1" Then
                        CBAlarms.SelectedIndex = 1
                    Else
                        CBAlarms.SelectedIndex = 0
                    End If

                Catch ex As Exception
                    CBAlarms.SelectedIndex = 0
                End Try

                Try
                    If mnuCST2210.Checked Then

                        lstring = Trim(fVXDatFiles(1048))
                        If lstring = "1" Then
                            CBCallingMode.SelectedIndex = 1
                        Else
                            CBCallingMode.SelectedIndex = 0
                        End If
                    Else
                        lstring = Trim(fVXDatFiles(1048))
                        If lstring = "2" Then
                            CBCallingMode.SelectedIndex = 2
                        ElseIf lstring = "1" Then
                            CBCallingMode.SelectedIndex = 1
                        Else
                            CBCallingMode.SelectedIndex = 0
                        End If
                    End If

                Catch ex As Exception
                    CBCallingMode.SelectedIndex = 0
                End Try
            End If
            ' From here to the relay block, the reads have no local Try. A failing record
            ' therefore jumps to the outer Catch, shows the file error and skips every later
            ' setting, the logo, the aux modes and the status bar. Any value other than 0 checks
            ' the box, including a blank record.
            If Trim(fVXDatFiles(1057)) = "0" Then
                CB4312TradeEnable.Checked = False
            Else
                CB4312TradeEnable.Checked = True
            End If
            If Trim(fVXDatFiles(1058)) = "0" Then
                CB4312DST.Checked = False
            Else
                CB4312DST.Checked = True
            End If
            If Trim(fVXDatFiles(1065)) = "0" Then
                CBLeadingZeroApt.Checked = False
            Else
                CBLeadingZeroApt.Checked = True
            End If
            ' boost settings VX#212 items
            If IsNumeric(Trim(fVXDatFiles(1059))) = True Then
                ' The time format from record 1059 is used directly as the index when it is
                ' numeric and not above the item count. Otherwise the selection is cleared with
                ' -1.
                If CInt(Trim(fVXDatFiles(1059))) <= CB4312TimeFormat.Items.Count Then
                    CB4312TimeFormat.SelectedIndex = CInt(Trim(fVXDatFiles(1059)))
                Else
                    CB4312TimeFormat.SelectedIndex = -1
                End If

            Else
                CB4312TimeFormat.SelectedIndex = -1
            End If

            ' The bell user from record 1060 is kept as trimmed text when it is numeric and at
            ' most 10000. Otherwise the box is blanked.
            itemp = Trim(fVXDatFiles(1060))
            If IsNumeric(itemp) = True Then
                If CInt(itemp) <= 10000 Then
                    TB4312BellUser.Text = itemp
                Else
                    TB4312BellUser.Text = ""
                End If

            Else
                TB4312BellUser.Text = ""
            End If
            If IsNumeric(Trim(fVXDatFiles(1061))) = True Then
                ' The speaker level maps record values up to 110 to steps of 5 starting at 15, so
                ' 15 gives 1 and 65 gives 11. The division is floating point and is rounded on
                ' assignment, so 67 gives 11.4 and shows 11. Results outside the control's Minimum
                ' to Maximum range, which would throw if assigned, fall back to 11.
                If CInt(Trim(fVXDatFiles(1061))) <= 110 Then
                    Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1061)))
                    contrasta = (contrasta - 15) / 5 + 1
                    If contrasta >= NUD4312SPK.Minimum And contrasta <= NUD4312SPK.Maximum Then
                        NUD4312SPK.Value = contrasta
                    Else
                        NUD4312SPK.Value = 11
                    End If

                Else
                    NUD4312SPK.Value = 11
                End If
            Else
                NUD4312SPK.Value = 11
            End If

            If IsNumeric(Trim(fVXDatFiles(1062))) = True Then
                ' The microphone level uses steps of 4 starting at 15, so 55 gives 11. A value of
                ' 57 gives 11.5, which rounds to the even number 12. Results outside the control's
                ' range fall back to 11.
                If CInt(Trim(fVXDatFiles(1062))) <= 110 Then
                    Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1062)))
                    contrasta = (contrasta - 15) / 4 + 1
                    If contrasta >= NUD4312Mic.Minimum And contrasta <= NUD4312Mic.Maximum Then
                        NUD4312Mic.Value = contrasta
                    Else
                        NUD4312Mic.Value = 11
                    End If

                Else
                    NUD4312Mic.Value = 11
                End If
            Else
                NUD4312Mic.Value = 11
            End If

            If IsNumeric(Trim(fVXDatFiles(1063))) = True Then
                ' The balance uses integer division with steps of 2 starting at 85, so 105 and 106
                ' both give 11. Values up to 123 are converted, and results outside the control's
                ' range fall back to 11. Values over 123 and non-numeric records give 10.
                If CInt(Trim(fVXDatFiles(1063))) <= 123 Then
                    Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1063)))
                    contrasta = (contrasta - 85) \ 2 + 1
                    If contrasta >= NUD4312Balance.Minimum And contrasta <= NUD4312Balance.Maximum Then
                        NUD4312Balance.Value = contrasta
                    Else
                        NUD4312Balance.Value = 11
                    End If

                Else
                    NUD4312Balance.Value = 10
                End If
            Else
                NUD4312Balance.Value = 10
            End If

            If IsNumeric(Trim(fVXDatFiles(1064))) = True Then
                ' The annunciation volume from record 1064 is used directly up to 20. Larger or
                ' non-numeric values give 18.
                If CInt(Trim(fVXDatFiles(1064))) <= 20 Then
                    Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1064)))
                    NUD4312AnnunciationVol.Value = contrasta
                Else
                    NUD4312AnnunciationVol.Value = 18
                End If
            Else
                NUD4312AnnunciationVol.Value = 18
            End If

            If IsNumeric(Trim(fVXDatFiles(1066))) = True Then
                ' The LCD contrast accepts 1 to 10 from record 1066 and otherwise shows 6.
                If CInt(Trim(fVXDatFiles(1066))) <= 10 And CInt(Trim(fVXDatFiles(1066))) > 0 Then
                    Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1066)))
                    NUDLCDContrast.Value = contrasta
                Else
                    NUDLCDContrast.Value = 6
                End If
            Else
                NUDLCDContrast.Value = 6
            End If
            If mnuCST2210.Checked Then
                ' These settings apply only to the CST2210: device ID (1 to Maximum, else 1),
                ' transfer ID (up to Maximum, else 0) and the two flags in records 1069 and 1070.
                If IsNumeric(Trim(fVXDatFiles(1067))) = True Then
                    If CInt(Trim(fVXDatFiles(1067))) <= NUDDeviceID.Maximum And CInt(Trim(fVXDatFiles(1067))) > 0 Then
                        Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1067)))
                        NUDDeviceID.Value = contrasta
                    Else
                        NUDDeviceID.Value = 1
                    End If
                Else
                    NUDDeviceID.Value = 1
                End If

                If IsNumeric(Trim(fVXDatFiles(1068))) = True Then
                    If CInt(Trim(fVXDatFiles(1068))) <= NUDTransferID.Maximum Then
                        Dim contrasta As Integer = CInt(Trim(fVXDatFiles(1068)))
                        NUDTransferID.Value = contrasta
                    Else
                        NUDTransferID.Value = 0
                    End If
                Else
                    NUDTransferID.Value = 0
                End If

                ' Disable door calls and isolation are checked only for the value 1.
                If Trim(fVXDatFiles(1069)) = "1" Then
                    CBDisableDoorCalls.Checked = True
                Else
                    CBDisableDoorCalls.Checked = False
                End If
                If Trim(fVXDatFiles(1070)) = "1" Then
                    CBIsolation.Checked = True
                Else
                    CBIsolation.Checked = False
                End If


            End If
            'operator menu items two region
            'disable door calls register 1069 and isolation register 1070

            If mnu2216R1.Checked Then
                ' operator menu items three region

                Try
                    ' The eight relay times in records 1049 to 1056 apply only to the 2216R1. Each
                    ' has its own Try, so a failure falls back to 5 for that relay alone.
                    TB_2216_RLY1.Text = Trim(fVXDatFiles(1049))

                Catch ex As Exception
                    TB_2216_RLY1.Text = "5"
                End Try

                Try
                    TB_2216_RLY2.Text = Trim(fVXDatFiles(1050))
                Catch ex As Exception
                    TB_2216_RLY2.Text = "5"
                End Try

                Try
                    TB_2216_RLY3.Text = Trim(fVXDatFiles(1051))
                Catch ex As Exception
                    TB_2216_RLY3.Text = "5"
                End Try

                Try
                    TB_2216_RLY4.Text = Trim(fVXDatFiles(1052))
                Catch ex As Exception
                    TB_2216_RLY4.Text = "5"
                End Try

                Try
                    TB_2216_RLY5.Text = Trim(fVXDatFiles(1053))
                Catch ex As Exception
                    TB_2216_RLY5.Text = "5"
                End Try

                Try
                    TB_2216_RLY6.Text = Trim(fVXDatFiles(1054))
                Catch ex As Exception
                    TB_2216_RLY6.Text = "5"
                End Try

                Try
                    TB_2216_RLY7.Text = Trim(fVXDatFiles(1055))
                Catch ex As Exception
                    TB_2216_RLY7.Text = "5"
                End Try

                Try
                    TB_2216_RLY8.Text = Trim(fVXDatFiles(1056))
                Catch ex As Exception
                    TB_2216_RLY8.Text = "5"
                End Try
            End If


            Try
                ' The logo bitmap is 64 rows of 128 characters, stored in records 1099 to 1162,
                ' and the character 1 lights a pixel. The pixel at a given row and column is
                ' stored at row × 128 + column, so row 2, column 5 is index 261. Short records
                ' leave their trailing pixels off, because Mid returns an empty string past the
                ' end.
                For i = 0 To 63
                    data = fVXDatFiles(1099 + i)
                    For j = 0 To 127
                        If Mid(data, j + 1, 1) = "1" Then
                            Logo1Pixels(i * 128 + j) = True
                        Else
                            Logo1Pixels(i * 128 + j) = False

                        End If
                    Next
                Next

                ' The tab page is repainted after the pixel array is filled. An exception partway
                ' through skips the repaint and leaves the rows already read in place.
                TabPage3.Refresh()

            Catch ex As Exception

            End Try
            Try

                ' The full logo records, with only trailing spaces removed, fill the single-line
                ' logo boxes.
                TBLogo1.Text = fVXDatFiles(1008).TrimEnd(" ")
                TBLogo2.Text = fVXDatFiles(1017).TrimEnd(" ")

            Catch ex As Exception

            End Try

            Try   'screen aux modes
                ' Aux modes come from records 1026 to 1031. A value v from 0 to 9 selects index v
                ' - 1, so 3 selects 2. Other numbers and non-numeric text select 0, and an index
                ' beyond the list throws and also falls back to 0.
                If IsNumeric(Trim(fVXDatFiles(1026))) = True Then

                    If CInt(Trim(fVXDatFiles(1026))) >= 0 And CInt(Trim(fVXDatFiles(1026))) < 10 Then
                        CBAux1Mode.SelectedIndex = CInt(Trim(fVXDatFiles(1026))) - 1
                    Else
                        CBAux1Mode.SelectedIndex = 0
                    End If

                Else
                    CBAux1Mode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBAux1Mode.SelectedIndex = 0
            End Try

            Try   'screen aux modes
                If IsNumeric(Trim(fVXDatFiles(1027))) = True Then

                    If CInt(Trim(fVXDatFiles(1027))) >= 0 And CInt(Trim(fVXDatFiles(1027))) < 10 Then
                        CBAux2Mode.SelectedIndex = CInt(Trim(fVXDatFiles(1027))) - 1
                    Else
                        CBAux2Mode.SelectedIndex = 0
                    End If
                Else
                    CBAux2Mode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBAux2Mode.SelectedIndex = 0
            End Try

            Try   'screen aux modes
                If IsNumeric(Trim(fVXDatFiles(1028))) = True Then

                    If CInt(Trim(fVXDatFiles(1028))) >= 0 And CInt(Trim(fVXDatFiles(1028))) < 10 Then
                        CBAux3Mode.SelectedIndex = CInt(Trim(fVXDatFiles(1028))) - 1
                    Else
                        CBAux3Mode.SelectedIndex = 0
                    End If
                Else
                    CBAux3Mode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBAux3Mode.SelectedIndex = 0
            End Try
            Try   'screen aux modes
                If IsNumeric(Trim(fVXDatFiles(1029))) = True Then
                    If CInt(Trim(fVXDatFiles(1029))) >= 0 And CInt(Trim(fVXDatFiles(1029))) < 10 Then
                        CBAux4Mode.SelectedIndex = CInt(Trim(fVXDatFiles(1029))) - 1
                    Else
                        CBAux4Mode.SelectedIndex = 0
                    End If
                Else
                    CBAux4Mode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBAux4Mode.SelectedIndex = 0
            End Try


            Try   'screen aux modes
                If IsNumeric(Trim(fVXDatFiles(1030))) = True Then
                    If CInt(Trim(fVXDatFiles(1030))) >= 0 And CInt(Trim(fVXDatFiles(1030))) < 10 Then
                        CBAux5Mode.SelectedIndex = CInt(Trim(fVXDatFiles(1030))) - 1
                    Else
                        CBAux5Mode.SelectedIndex = 0
                    End If
                Else
                    CBAux5Mode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBAux5Mode.SelectedIndex = 0
            End Try


            Try   'screen aux modes
                If IsNumeric(Trim(fVXDatFiles(1031))) = True Then
                    If CInt(Trim(fVXDatFiles(1031))) >= 0 And CInt(Trim(fVXDatFiles(1031))) < 10 Then
                        CBAuxOMode.SelectedIndex = CInt(Trim(fVXDatFiles(1031))) - 1
                    Else
                        CBAuxOMode.SelectedIndex = 0
                    End If
                Else
                    CBAuxOMode.SelectedIndex = 0
                End If

            Catch ex As Exception
                CBAuxOMode.SelectedIndex = 0
            End Try


            Try   'screen aux modes

                ' The aux output time is shown as stored, with a fallback of 5.
                TBAuxOTime.Text = Trim(fVXDatFiles(1032))

            Catch ex As Exception
                TBAuxOTime.Text = "5"
            End Try

            ' fall back to the default system when no system type is selected

            If mnu2202.Checked = False And mnu4212.Checked = False And mnu4312.Checked = False And mnuVX2300.Checked = False And mnuUIM138.Checked = False And mnu4283.Checked = False And mnu4384.Checked = False And mnu2216.Checked = False And mnu2216R1.Checked = False And mnuCST2310.Checked = False And mnuCST2210.Checked = False Then
                ' Checking 2202 and calling UpdateSystem applies that system after all the
                ' settings above have been loaded.
                mnu2202.Checked = True
                UpdateSystem()
            End If

            ' The status bar shows a localized label with a green or red image based on
            ' fVXSerial's online flag, then its info text below.
            If fVXSerial.OnlineStatus = True Then
                ToolStripStatusLabel.Text = RM.GetString("Detected", culture)
                ToolStripStatusLabel.Image = My.Resources.Green
            Else
                ToolStripStatusLabel.Text = RM.GetString("NotDetected", culture)
                ToolStripStatusLabel.Image = My.Resources.Red
            End If

            infoToolStripStatusLabel.Text = fVXSerial.InfoStatus

        Catch ex As Exception
            ' Any unguarded failure in the steps above ends up here, so every control after the
            ' failing step keeps its previous value.
            MessageBox.Show(RM.GetString("FileError", culture), RM.GetString("Error1", culture), MessageBoxButtons.OK)
        End Try

        ' The title is built after the outer Try, so it is refreshed even after an error. It joins
        ' the localized VX2x02PC string with the assembly version and adds the data file name in
        ' parentheses when one is set.
        Me.Text = RM.GetString("VX2x02PC", culture) & " " & My.Application.Info.Version.ToString
        If Trim(fVXDatFiles.DataFileName) <> "" Then
            Me.Text = Me.Text & "          (" & fVXDatFiles.DataFileName & ")"

        End If
        ' The whole form is repainted once all controls are set.
        Me.Refresh()
    End Sub

End Class
