' Turns one downloaded record, chosen by index, into text lines written through fVXDatFiles. Index
' 1 carries settings bytes, each odd index from 3 to 1997 rebuilds one fixed-column entry line,
' and indexes 2000, 2002, 2004 and 2022 carry names and status values. For index 0 and the even
' indexes 2 to 1996 the bytes are left in tempBytes rather than cleared, while each odd index
' reads offsets 0 to 31 and then clears the list. Text fields are decoded with code page 1255, and
' numeric fields become decimal digits, with out-of-range bytes turned into spaces.
Partial Public Class mainForm

    ''' <summary>
    ''' index picks the record layout and tempBytes holds its bytes; both are ByRef, but only
    ''' tempBytes is changed, by Clear. Every branch indexes tempBytes directly, so the list must
    ''' reach the highest offset read: 31 for index 1 and odd entries, 15 for the name records and 2
    ''' for index 2022.
    ''' </summary>
    Private Sub Download4212Apartments(ByRef index As Integer, ByRef tempBytes As List(Of Byte))
        Dim encoding As System.Text.Encoding
        Dim tempString As String
        Dim tempString2 As String
        Dim pageCheck As Integer
        Dim temp As String = ""
        ' These are fixed buffers reused across branches: two bytes to build a BitArray and
        ' sixteen to feed the decoder.
        Dim bitBytes(1) As Byte
        Dim allBytes(15) As Byte
        Dim tempInt As Integer
        Dim pageVar2 As Integer
        ' Code page 1255 is a single-byte encoding, so each of the 16 text bytes decodes to
        ' exactly one char and Mid can pick them out by position.
        encoding = System.Text.Encoding.GetEncoding(1255)
        Select Case index
            Case 0 To 1
                'Settings
                If index = 1 Then
                    ' The flags at offsets 0, 1, 3 and 12 to 15 become "0" or "1" by testing zero
                    ' against nonzero.
                    If tempBytes(0) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1044)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1044)
                    End If
                    If tempBytes(1) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1041)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1041)
                    End If
                    ' Offset 2 is mapped differently: 0 gives "1", 2 gives "2" and any other value
                    ' gives "0".
                    If tempBytes(2) = 0 Then
                        Call fVXDatFiles.UpdateListLine("1", 1042)
                    ElseIf tempBytes(2) = 2 Then
                        Call fVXDatFiles.UpdateListLine("2", 1042)
                    Else
                        Call fVXDatFiles.UpdateListLine("0", 1042)
                    End If
                    If tempBytes(3) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1043)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1043)
                    End If
                    ' Offset 4 is written as its plain decimal value, with no range check.
                    Call fVXDatFiles.UpdateListLine(tempBytes(4).ToString, 1034)
                    If tempBytes(5) = 0 Then
                        Call fVXDatFiles.UpdateListLine("EU", 1036)
                    Else
                        Call fVXDatFiles.UpdateListLine("US", 1036)
                    End If
                    temp = ""
                    ' Each of the six bytes becomes its decimal text if it is at most 57
                    ' (Asc("9")), otherwise a space, so bytes 1,2,3,255,255,255 give "123   ".
                    For pageCheck = 6 To 11
                        If tempBytes(pageCheck) > Asc("9") Then
                            temp += " "
                        Else
                            temp += tempBytes(pageCheck).ToString
                        End If
                    Next pageCheck
                    Call fVXDatFiles.UpdateListLine(temp, 1035)
                    If tempBytes(12) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1037)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1037)
                    End If
                    If tempBytes(13) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1039)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1039)
                    End If
                    If tempBytes(14) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1040)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1040)
                    End If
                    If tempBytes(15) = 0 Then
                        Call fVXDatFiles.UpdateListLine("0", 1038)
                    Else
                        Call fVXDatFiles.UpdateListLine("1", 1038)
                    End If
                    temp = ""
                    ' Offsets 16 to 21 follow the same digit rule as offsets 6 to 11.
                    For pageCheck = 16 To 21 Step 1
                        If tempBytes(pageCheck) > Asc("9") Then
                            temp += " "
                        Else
                            temp += tempBytes(pageCheck).ToString
                        End If
                    Next pageCheck
                    Call fVXDatFiles.UpdateListLine(temp, 1009)
                    ' BitArray takes bit 0 as the lowest bit of the first byte, so indexes 0 to 7
                    ' are the bits of offset 22; the zero second byte only pads the array.
                    bitBytes(0) = tempBytes(22)
                    bitBytes(1) = 0
                    Dim tempBitArray As System.Collections.BitArray
                    tempBitArray = New System.Collections.BitArray(bitBytes)
                    If tempBitArray(7) = True Then
                        Call fVXDatFiles.UpdateListLine("Master", 1010)
                    Else
                        Call fVXDatFiles.UpdateListLine("Slave", 1010)
                    End If
                    pageCheck = 0
                    ' Summing 2^n over set bits 0 to 6 gives the byte with its top bit masked off,
                    ' so 0x85 gives "Master" and "5".
                    For pageVar2 = 0 To 6 Step 1
                        If tempBitArray(pageVar2) = True Then
                            pageCheck = CInt(pageCheck + 2 ^ pageVar2)
                        End If
                    Next pageVar2
                    temp = pageCheck.ToString
                    Call fVXDatFiles.UpdateListLine(temp, 1011)
                    Dim tempLanguage As String
                    '<Language>D3 D3 000x (D3 D3 languages.txt for details)(D3 D3 0x is first two letters of language. Flag bit is 0x01)</Language>
                    'd3d3 00
                    tempLanguage = Hex(tempBytes(23))
                    ' Hex drops the leading zero, so a byte below 16 gives one digit, skips the
                    ' language lookup and is written as English; that single digit is then kept
                    ' for the mode test below.
                    If tempLanguage.Length = 2 Then
                        Try
                            ' The high hex digit picks the language, and 14 or 15 fall back to
                            ' English.
                            Select Case Convert.ToInt32(Mid(tempLanguage, 1, 1), 16)
                                Case 0
                                    Call fVXDatFiles.UpdateListLine("English", 1012)
                                Case 1
                                    Call fVXDatFiles.UpdateListLine("Italian", 1012)
                                Case 2
                                    Call fVXDatFiles.UpdateListLine("Spanish", 1012)
                                Case 3
                                    Call fVXDatFiles.UpdateListLine("Portugeuse", 1012)
                                Case 4
                                    Call fVXDatFiles.UpdateListLine("French", 1012)
                                Case 5
                                    Call fVXDatFiles.UpdateListLine("German", 1012)
                                Case 6
                                    Call fVXDatFiles.UpdateListLine("Czech", 1012)
                                Case 7
                                    Call fVXDatFiles.UpdateListLine("Croatian", 1012)
                                Case 8
                                    Call fVXDatFiles.UpdateListLine("Danish", 1012)
                                Case 9
                                    Call fVXDatFiles.UpdateListLine("Polish", 1012)
                                Case 10
                                    Call fVXDatFiles.UpdateListLine("Slovenian", 1012)
                                Case 11
                                    Call fVXDatFiles.UpdateListLine("Dutch", 1012)
                                Case 12
                                    Call fVXDatFiles.UpdateListLine("Norwegian", 1012)
                                Case 13
                                    Call fVXDatFiles.UpdateListLine("Hebrew", 1012)
                                Case Else
                                    Call fVXDatFiles.UpdateListLine("English", 1012)
                            End Select
                        Catch ex As Exception

                        End Try
                        ' Only the low hex digit is kept for the mode test, so 0x52 gives German
                        ' here and "2", Combined, below.
                        tempLanguage = Mid(tempLanguage, 2, 1)
                    Else
                        Call fVXDatFiles.UpdateListLine("English", 1012)
                    End If
                    Try
                        ' CInt turns the digit into a number; digits 3 to 9 match no case and A to
                        ' F throw, and in both cases nothing is written to 1013.
                        Select Case CInt(tempLanguage)
                            Case 0
                                Call fVXDatFiles.UpdateListLine("None", 1013)
                            Case 1
                                Call fVXDatFiles.UpdateListLine("Individual", 1013)
                            Case 2
                                Call fVXDatFiles.UpdateListLine("Combined", 1013)
                        End Select
                    Catch ex As Exception

                    End Try
                    temp = ""
                    For pageCheck = 24 To 29
                        If tempBytes(pageCheck) > Asc("9") Then
                            temp += " "
                        Else
                            temp += tempBytes(pageCheck).ToString
                        End If
                    Next pageCheck
                    Call fVXDatFiles.UpdateListLine(temp, 1014)
                    ' Offsets 30 and 31 are written as plain decimals.
                    Call fVXDatFiles.UpdateListLine(tempBytes(30).ToString, 1015)
                    Call fVXDatFiles.UpdateListLine(tempBytes(31).ToString, 1016)
                    ' Index 1 clears the list once done, while index 0 does nothing and leaves it
                    ' as it is.
                    Call tempBytes.Clear()
                End If
            Case 2 To 1997
                ' Even indexes leave tempBytes untouched, so the list still holds those bytes when
                ' the next odd index is handled.
                If index Mod 2 = 0 Then

                Else
                    'Phone index in Dat File
                    tempInt = index \ 2
                    ' The entry number is index \ 2, so index 7 gives 3, left-justified as "3  "
                    ' to fill columns 1 to 3.
                    temp = tempInt.ToString
                    temp = temp & Space(3 - temp.Length)
                    '<Primary_Name>Sd Sa x76</Primary_Name>
                    'Sd Sa x76
                    'B2  24
                    For pageCheck = 16 To 21 Step 1
                        ' Each of offsets 16 to 21 adds exactly one char: 0 to 9 as a digit, 10 to
                        ' 126 as the char 48 higher (17 gives "A") and above 126 a space, so
                        ' columns 4 to 9 stay six wide.
                        If tempBytes(pageCheck) > 9 And tempBytes(pageCheck) <= Asc("~") Then
                            temp += ChrW(tempBytes(pageCheck) + 48).ToString
                        ElseIf tempBytes(pageCheck) > Asc("~") Then
                            temp += " "
                        Else
                            temp += tempBytes(pageCheck).ToString
                        End If
                    Next pageCheck
                    ' An all-zero field is blanked; Mid assignment overwrites in place, so the
                    ' line length does not change.
                    If Mid(temp, 4, 6) = "000000" Then Mid(temp, 4, 6) = "      "
                    ' Offset 22 fills columns 10 to 12 only when it is in 1 to 180, and spaces
                    ' keep the width fixed otherwise.
                    If tempBytes(22) > 0 And tempBytes(22) <= 180 Then
                        tempString = tempBytes(22).ToString
                        tempString = tempString & Space(3 - tempString.Length)
                        temp = temp & tempString
                    Else
                        temp = temp & Space(3)
                    End If
                    ' Offset 23 fills columns 13 and 14 only when it is in 1 to 32.
                    If tempBytes(23) > 0 And tempBytes(23) <= 32 Then
                        tempString = tempBytes(23).ToString
                        tempString = tempString & Space(2 - tempString.Length)
                        temp = temp & tempString
                    Else
                        temp = temp & Space(2)
                    End If
                    'CID PAGE BUTTON PHONE CD IR# UNIT
                    'FF  FF   FF     FF X6
                    For pageCheck = 24 To 29
                        ' Offsets 24 to 29 give columns 15 to 20, a digit for 0 to 9 and a space
                        ' otherwise, and an all-zero run is then blanked like the field above.
                        If tempBytes(pageCheck) > 9 Then
                            temp += " "
                        Else
                            temp += tempBytes(pageCheck).ToString
                        End If
                    Next pageCheck
                    If Mid(temp, 15, 6) = "000000" Then Mid(temp, 15, 6) = "      "
                    '<Secondary_Name>Ss x14</Secondary_Name>
                    'Ss x14 ??x1
                    'B2      16
                    For pageCheck = 0 To 15
                        ' Offsets 0 to 15 hold a 16-byte text field, which is decoded through code
                        ' page 1255.
                        allBytes(pageCheck) = tempBytes(pageCheck)
                    Next pageCheck
                    Dim charbuf() As Char = New Char(encoding.GetCharCount(allBytes, 0, allBytes.Length) - 1) {}
                    encoding.GetChars(allBytes, 0, allBytes.Length, charbuf, 0)
                    tempString = New String(charbuf)
                    For pageVar2 = 1 To 16 Step 1
                        ' A byte of 255 is shown as a space instead of its decoded char, which
                        ' gives columns 21 to 36.
                        If allBytes(pageVar2 - 1) = 255 Then
                            temp += " "
                        Else
                            temp += Mid(tempString, pageVar2, 1)
                        End If
                    Next pageVar2
                    '<Extended_Status> Align[Station Volume Mode Time Day Mon] Day Mon
                    '         without PMS
                    'FF      FF FF FF *FF   FF  with pms
                    If tempBytes(30) <= 250 Then
                        tempString = tempBytes(30).ToString
                        tempString = tempString & Space(3 - tempString.Length)
                        temp += tempString
                    Else
                        temp += Space(3)
                    End If
                    If tempBytes(31) = 0 Then
                        temp += "0"
                    Else
                        temp += "1"
                    End If
                    ' The new fields normally take 40 characters (3+6+3+2+6+16+3+1).
                    ' GetSubStringToEnd carries over the rest (the lift doors from column 41) of an
                    ' existing line of 42 or more characters, and shorter lines get spaces instead.
                    tempString = fVXDatFiles(index \ 2 - 1)
                    If tempString.Length < 42 Then
                        ' For a short existing line, 16 spaces are added after the 40 built here,
                        ' padding the whole line to 56 chars.
                        tempString2 = Space(56 - temp.Length)
                    Else
                        tempString2 = fVXDatFiles.GetSubStringToEnd(index \ 2 - 1, 40)
                    End If
                    fVXDatFiles.UpdateListLine(temp & tempString2, index \ 2 - 1)
                    ' Clearing ends the record, so the next even index finds the list empty.
                    Call tempBytes.Clear()
                End If
            Case 2000 To 2001
                ' Of each index pair only the even one decodes, but both clear the list.
                If index = 2000 Then
                    Dim tempText As String = ""
                    'Primary Name 16
                    'hotel
                    For pageCheck = 0 To 15 Step 1
                        ' The 16 bytes are decoded with code page 1255 and the Mid loop copies at
                        ' most 16 chars; unlike the entry lines, bytes of 255 are not replaced
                        ' here.
                        allBytes(pageCheck) = tempBytes(pageCheck)
                    Next pageCheck
                    Dim charbuf() As Char = New Char(encoding.GetCharCount(allBytes, 0, allBytes.Length) - 1) {}
                    encoding.GetChars(allBytes, 0, allBytes.Length, charbuf, 0)
                    tempString = New String(charbuf)
                    For pageCheck = 1 To 16 Step 1
                        tempText += Mid(tempString, pageCheck, 1)
                    Next pageCheck
                    Call fVXDatFiles.UpdateListLine(tempText, 1008)
                End If
                Call tempBytes.Clear()
            Case 2002 To 2003
                If index = 2002 Then
                    Dim tempText As String = ""
                    'Info Name 16
                    'info
                    For pageCheck = 0 To 15 Step 1
                        allBytes(pageCheck) = tempBytes(pageCheck)
                    Next pageCheck
                    Dim charbuf() As Char = New Char(encoding.GetCharCount(allBytes, 0, allBytes.Length) - 1) {}
                    encoding.GetChars(allBytes, 0, allBytes.Length, charbuf, 0)
                    tempString = New String(charbuf)
                    For pageCheck = 1 To 16 Step 1
                        tempText += Mid(tempString, pageCheck, 1)
                    Next pageCheck
                    Call fVXDatFiles.UpdateListLine(tempText, 1017)
                End If
                Call tempBytes.Clear()
            Case 2004 To 2005
                If index = 2004 Then
                    Dim tempText As String = ""
                    'Secondary Name 16
                    'numbers
                    For pageCheck = 0 To 15 Step 1
                        allBytes(pageCheck) = tempBytes(pageCheck)
                    Next pageCheck
                    Dim charbuf() As Char = New Char(encoding.GetCharCount(allBytes, 0, allBytes.Length) - 1) {}
                    encoding.GetChars(allBytes, 0, allBytes.Length, charbuf, 0)
                    tempString = New String(charbuf)
                    For pageCheck = 1 To 16 Step 1
                        tempText += Mid(tempString, pageCheck, 1)
                    Next pageCheck
                    Call fVXDatFiles.UpdateListLine(tempText, 1033)
                End If
                Call tempBytes.Clear()
            Case 2022 To 2023
                If index = 2022 Then
                    'line in sto relay and dst status
                    tempString = tempBytes(0).ToString
                    ' An offset 0 of exactly 1 gives "Main", and any other value gives "Local".
                    If tempString = "1" Then
                        Call fVXDatFiles.UpdateListLine("Main", 1020)
                    Else
                        Call fVXDatFiles.UpdateListLine("Local", 1020)
                    End If
                    tempString = tempBytes(1).ToString
                    ' Offset 1 becomes "1" only when it equals 1.
                    If tempString = "1" Then
                        Call fVXDatFiles.UpdateListLine("1", 1045)
                    Else
                        Call fVXDatFiles.UpdateListLine("0", 1045)
                    End If
                    tempString = tempBytes(2).ToString
                    pageVar2 = tempBytes(2)
                    ' An offset 2 above 120 is replaced by "45", and 0 to 120 is written as it is.
                    If pageVar2 > 120 Then
                        Call fVXDatFiles.UpdateListLine("45", 1019)
                    Else
                        Call fVXDatFiles.UpdateListLine(tempBytes(2).ToString, 1019)
                    End If
                End If
                Call tempBytes.Clear()
            Case Else
                ' Indexes outside the handled ranges, such as 1998, 1999 and 2006 to 2021, are
                ' discarded by clearing the list.
                Call tempBytes.Clear()
        End Select
    End Sub

End Class
