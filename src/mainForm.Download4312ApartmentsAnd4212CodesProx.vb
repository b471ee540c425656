Option Strict Off
Option Explicit On

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The index decides how the buffered bytes are read. Odd indexes 1 to 1999 use the 32 bytes
    ''' built up over an even/odd pair. Indexes 2000 to 2005 use only the even index of each pair.
    ''' Each branch that uses the buffer clears it afterwards, so the next pair starts empty.
    ''' </summary>
    Private Sub Download4312Apartments(ByRef index As Integer, ByRef tempBytes As List(Of Byte))
        Dim tempString As String = ""
        Dim tempInt As Integer = 0
        Dim tempString2 As String = ""
        Dim converter As System.Text.Encoding
        Dim theBitArray As BitArray
        Dim theShortByteArray As Byte() = New Byte(1) {}
        ' GetEncoding is the shared Encoding.GetEncoding, so converter is code page 1255, not
        ' ASCII; that code page has one byte per character, so 16 name bytes decode to 16
        ' characters.
        converter = System.Text.ASCIIEncoding.GetEncoding(1255)
        Dim asciiChars(15) As Byte 'temp for ascii conversion
        Dim i, j As Integer
        Select Case index
            Case 0 To 1
                ' At index 0 nothing happens and the buffer is kept, so at index 1 it must hold at
                ' least 32 bytes; only bytes 19 to 31 are read.
                If index = 1 Then
                    tempInt = CInt(tempBytes(19))
                    tempInt -= 22
                    tempInt = tempInt \ 2
                    ' Worked values: byte 30 gives 8 \ 2 = 4; byte 21 gives -1 \ 2 = 0 because \
                    ' truncates toward zero; byte 20 gives -1, and byte 44 gives 11, and both fall
                    ' back to 5.
                    If tempInt < 0 Or tempInt > 10 Then tempInt = 5
                    fVXDatFiles.UpdateListLine(tempInt.ToString(), 1066)
                    fVXDatFiles.UpdateListLine(tempBytes(20).ToString(), 1064) 'PBXRC option
                    ' In this block a flag is "1" only when the byte is exactly 1; any other
                    ' value, 2 included, stores "0".
                    If tempBytes(21) = 1 Then fVXDatFiles.UpdateListLine("1", 1057) 'transfer to main
                    If tempBytes(21) <> 1 Then fVXDatFiles.UpdateListLine("0", 1057) 'transfer to main
                    If tempBytes(22) = 1 Then fVXDatFiles.UpdateListLine("1", 1065) 'open to all
                    If tempBytes(22) <> 1 Then fVXDatFiles.UpdateListLine("0", 1065) 'open to all
                    If tempBytes(23) = 1 Then fVXDatFiles.UpdateListLine("1", 1058) 'send bell
                    If tempBytes(23) <> 1 Then fVXDatFiles.UpdateListLine("0", 1058) 'send bell
                    fVXDatFiles.UpdateListLine(tempBytes(24).ToString(), 1059)
                    fVXDatFiles.UpdateListLine(tempBytes(25).ToString(), 1019) 'ring main is # of first main ring
                    theShortByteArray(1) = tempBytes(26)
                    theShortByteArray(0) = tempBytes(27)
                    ' BitArray puts byte 0 in bits 0-7 and byte 1 in bits 8-15, so this is byte 27
                    ' plus 256 times byte 26, high byte first, as the upload sends it. Example:
                    ' 0x01, 0x2C gives 300.
                    theBitArray = New BitArray(theShortByteArray)
                    tempInt = theShortByteArray(0)
                    If theBitArray(8) Then tempInt += 256
                    If theBitArray(9) Then tempInt += 512
                    If theBitArray(10) Then tempInt += 1024
                    If theBitArray(11) Then tempInt += 2048
                    If theBitArray(12) Then tempInt += 4096
                    If theBitArray(13) Then tempInt += 8192
                    If theBitArray(14) Then tempInt += 16384
                    If theBitArray(15) Then tempInt += 32768
                    ' The stored count is the raw value plus one, so 300 becomes 301; 65535 skips
                    ' the add, which makes raw 65534 and 65535 both store 65535.
                    If tempInt < 65535 Then tempInt += 1
                    fVXDatFiles.UpdateListLine(tempInt.ToString(), 1060) 'nuber of steps open door
                    fVXDatFiles.UpdateListLine(tempBytes(28).ToString(), 1062) 'nuber of steps to message
                    fVXDatFiles.UpdateListLine(tempBytes(29).ToString(), 1061) 'nuber of steps to arm camera
                    fVXDatFiles.UpdateListLine(tempBytes(30).ToString(), 1063) 'nuber of steps to open chime
                    tempString = tempBytes(31).ToString()
                    ' Only a byte of exactly 1 gives "Main"; 0 and every other value give "Local".
                    If tempString = "1" Then
                        fVXDatFiles.UpdateListLine("Main", 1020) 'main or local ring
                    Else
                        fVXDatFiles.UpdateListLine("Local", 1020) 'main or local ring
                    End If
                    tempBytes.Clear()
                End If

            Case 2 To 3
                ' Index 2 leaves the buffer alone; index 3 reads bytes 0 to 31 of the pair.
                If index = 3 Then
                    ' Unlike the first block, these flags store "1" for any nonzero byte.
                    If tempBytes(0) = 0 Then fVXDatFiles.UpdateListLine("0", 1044) 'Code relay duration
                    If tempBytes(0) <> 0 Then fVXDatFiles.UpdateListLine("1", 1044) 'Code relay duration
                    If tempBytes(1) = 0 Then fVXDatFiles.UpdateListLine("0", 1041) 'constant ring (out of setuo)
                    If tempBytes(1) <> 0 Then fVXDatFiles.UpdateListLine("1", 1041) 'constant ring (out of setuo)
                    ' Byte 0 maps to "1", byte 2 to "2", and every other value, 1 included, to
                    ' "0".
                    If tempBytes(2) = 0 Then
                        fVXDatFiles.UpdateListLine("1", 1042) '1 or 2 verifications
                    ElseIf tempBytes(2) = 2 Then
                        fVXDatFiles.UpdateListLine("2", 1042) '1 or 2 verifications
                    Else
                        fVXDatFiles.UpdateListLine("0", 1042) '1 or 2 verifications
                    End If
                    If tempBytes(3) = 0 Then fVXDatFiles.UpdateListLine("0", 1043) 'verification needed
                    If tempBytes(3) <> 0 Then fVXDatFiles.UpdateListLine("1", 1043) 'verification needed
                    fVXDatFiles.UpdateListLine(tempBytes(4).ToString(), 1034) ' number of hidden relay
                    If tempBytes(5) = 0 Then fVXDatFiles.UpdateListLine("EU", 1036) 'hidden relay EU or US
                    If tempBytes(5) <> 0 Then fVXDatFiles.UpdateListLine("US", 1036) 'hidden relay EU or US
                    tempString = ""
                    ' Each byte adds its decimal text, not a character: 0 to 9 add one digit, 10
                    ' to 57 add two digits, above 57 adds a space. Example: 1,2,3,4,255,255 gives
                    ' "1234  ".
                    For i = 6 To 11
                        If tempBytes(i) > 57 Then
                            tempString &= " " ' if not just a space put it as general and done
                        Else
                            tempString &= tempBytes(i).ToString()
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(tempString, 1035) 'hidden relay codes
                    If tempBytes(12) = 0 Then fVXDatFiles.UpdateListLine("0", 1037) 'end call Zigbee - option not 0 or 1
                    If tempBytes(12) <> 0 Then fVXDatFiles.UpdateListLine("1", 1037) 'end call Zigbee - obtion not 0 or 1
                    If tempBytes(13) = 0 Then fVXDatFiles.UpdateListLine("0", 1039) 'required answer - not 0 or 1
                    If tempBytes(13) <> 0 Then fVXDatFiles.UpdateListLine("1", 1039) 'required answer - obtion not 0 or 1
                    If tempBytes(14) = 0 Then fVXDatFiles.UpdateListLine("0", 1040) 'code relay enable - not 0 or 1
                    If tempBytes(14) <> 0 Then fVXDatFiles.UpdateListLine("1", 1040) 'code ralay enable option - not 0 or 1
                    If tempBytes(15) = 0 Then fVXDatFiles.UpdateListLine("0", 1038) 'alder relay
                    If tempBytes(15) <> 0 Then fVXDatFiles.UpdateListLine("1", 1038) 'alder relay
                    tempString = ""
                    For i = 16 To 21
                        If tempBytes(i) > 57 Then
                            tempString &= " " ' if not just a space put it as general and done
                        Else
                            tempString &= tempBytes(i).ToString()
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(tempString, 1009) 'system code 
                    ' Only the low byte is filled and the high byte is zeroed, so bits 0 to 7 of
                    ' the BitArray are byte 22.
                    theShortByteArray(0) = tempBytes(22)
                    theShortByteArray(1) = 0
                    theBitArray = New BitArray(theShortByteArray)
                    ' Bit 7 is the byte's top bit. Example: 0x85 stores "Master" here and 5 below.
                    If theBitArray(7) = True Then
                        fVXDatFiles.UpdateListLine("Master", 1010) 'master slave
                    Else
                        fVXDatFiles.UpdateListLine("Slave", 1010) 'master slave
                    End If
                    tempInt = 0
                    ' Adding bits 0 to 6 gives the byte And 127; Math.Pow returns a Double, which
                    ' Option Strict Off lets convert back to Integer.
                    For i = 0 To 6
                        If theBitArray(i) = True Then tempInt += Math.Pow(2, i)
                    Next
                    tempString = tempInt.ToString()
                    fVXDatFiles.UpdateListLine(tempString, 1011) 'last 7 bits of first byte

                    ' Hex adds no leading zero, so a byte below 16 gives one digit: that case
                    ' stores English, and the lone digit stays in tempString as the low nibble.
                    tempString = Hex(tempBytes(23))
                    If tempString.Length = 2 Then
                        Try
                            ' The high hex digit 0 to 13 picks the language; 14 and 15 fall to
                            ' Case Else and store English.
                            Select Case Convert.ToInt32(Microsoft.VisualBasic.Mid(tempString, 1, 1), 16)
                                Case 0
                                    fVXDatFiles.UpdateListLine("English", 1012) 'second byte
                                Case 1
                                    fVXDatFiles.UpdateListLine("Italian", 1012) 'second byte
                                Case 2
                                    fVXDatFiles.UpdateListLine("Spanish", 1012) 'second byte
                                Case 3
                                    fVXDatFiles.UpdateListLine("Portugeuse", 1012) 'second byte
                                Case 4
                                    fVXDatFiles.UpdateListLine("French", 1012) 'second byte
                                Case 5
                                    fVXDatFiles.UpdateListLine("German", 1012) 'second byte
                                Case 6
                                    fVXDatFiles.UpdateListLine("Czech", 1012) 'second byte
                                Case 7
                                    fVXDatFiles.UpdateListLine("Croatian", 1012) 'second byte
                                Case 8
                                    fVXDatFiles.UpdateListLine("Danish", 1012) 'second byte
                                Case 9
                                    fVXDatFiles.UpdateListLine("Polish", 1012) 'second byte
                                Case 10
                                    fVXDatFiles.UpdateListLine("Slovenian", 1012) 'second byte
                                Case 11
                                    fVXDatFiles.UpdateListLine("Dutch", 1012) 'second byte
                                Case 12
                                    fVXDatFiles.UpdateListLine("Norwegian", 1012) 'second byte
                                Case 13
                                    fVXDatFiles.UpdateListLine("Hebrew", 1012) 'second byte
                                Case Else
                                    fVXDatFiles.UpdateListLine("English", 1012) 'second byte
                            End Select
                        Catch ex As Exception
                        End Try
                        ' Keeps only the low hex digit for the code 9 type below.
                        tempString = Microsoft.VisualBasic.Mid(tempString, 2, 1)
                    Else
                        fVXDatFiles.UpdateListLine("English", 1012) 'second byte
                    End If
                    Try
                        Select Case CInt(tempString)
                            Case 0
                                fVXDatFiles.UpdateListLine("None", 1013) 'code 9 type
                            Case 1
                                fVXDatFiles.UpdateListLine("Individual", 1013) 'code 9 type
                            Case 2
                                fVXDatFiles.UpdateListLine("Combined", 1013) 'code 9 type
                        End Select
                    Catch ex As Exception
                    End Try
                    tempString = ""
                    For i = 24 To 29
                        If tempBytes(i) > 57 Then
                            tempString &= " " ' if not just a space put it as general and done
                        Else
                            tempString &= tempBytes(i).ToString()
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(tempString, 1014) 'chime on icons
                    ' Bytes 30 and 31 are stored as raw decimal counts with no range check.
                    fVXDatFiles.UpdateListLine(tempBytes(30).ToString(), 1015) 'ring verif count
                    fVXDatFiles.UpdateListLine(tempBytes(31).ToString(), 1016) 'door address bell count
                    tempBytes.Clear()

                End If
            Case 4 To 1999
                ' Even indexes in this range only let the buffer grow; each odd index turns one
                ' 32-byte pair into one line.
                If index Mod 2 <> 0 Then
                    Dim tempCounter As Integer = (index - 2) \ 2
                    tempString = tempCounter.ToString()
                    ' The label is padded on the right to 3 characters, which covers every label
                    ' up to 998.
                    tempString &= Space(3 - tempString.Length)

                    For i = 16 To 21 'copy name
                        ' Bytes 10 to 126 become the character whose code is the byte plus 48, so
                        ' 17 gives "A"; 0 to 9 give their digit and above 126 gives a space. Each
                        ' byte adds one character, so this field fills positions 4 to 9.
                        If tempBytes(i) > 9 And tempBytes(i) <= 126 Then '9 is music tune note
                            tempString &= ChrW(tempBytes(i) + 48)  ' table replace 0-9 with numbers
                        Else
                            If tempBytes(i) > 126 Then ' not a letter or number
                                tempString &= " "
                            Else
                                tempString &= tempBytes(i).ToString() ' music note
                            End If

                        End If

                    Next
                    ' The Mid statement replaces an all-zero field with six spaces in place.
                    If Mid(tempString, 4, 6) = "000000" Then Mid(tempString, 4, 6) = "      "
                    ' Values 1 to 180 are left-justified in 3 characters, so 45 gives "45 "; 0 and
                    ' values above 180 give blanks.
                    If tempBytes(22) > 0 And tempBytes(22) <= 180 Then ' 180 min
                        tempString2 = tempBytes(22).ToString()  ' need to put 2 spaces infront if shoter
                        tempString2 &= Space(3 - tempString2.Length)
                        tempString &= tempString2
                    Else
                        tempString &= Space(3)
                    End If
                    If tempBytes(23) > 0 And tempBytes(23) <= 32 Then ' 32 secondscc 
                        tempString2 = tempBytes(23).ToString()  ' need to put 1 spaces infront if shoter
                        tempString2 &= Space(2 - tempString2.Length)
                        tempString &= tempString2
                    Else
                        tempString &= Space(2)
                    End If
                    ' This loop can add two characters for a byte of 10 to 57. Positions 15 to 20
                    ' checked below hold this field only when every byte is 0 to 9 or above 57,
                    ' which also makes the built text 40 characters long.
                    For i = 24 To 29
                        If tempBytes(i) > 57 Then
                            tempString &= " " ' if not just a space put it as general and done
                        Else
                            tempString &= tempBytes(i).ToString()
                        End If
                    Next
                    If Mid(tempString, 15, 6) = "000000" Then Mid(tempString, 15, 6) = "      "

                    For i = 0 To 15
                        asciiChars(i) = tempBytes(i)
                    Next

                    '//Get the characters as a character array.
                    Dim asciiCharArray(converter.GetCharCount(asciiChars, 0, asciiChars.Length) - 1) As Char
                    converter.GetChars(asciiChars, 0, asciiChars.Length, asciiCharArray, 0)

                    '//Create the string and return it.
                    Dim asciiString As New String(asciiCharArray)
                    For i = 1 To 16 ' name
                        ' A 0xFF byte always becomes a space, whatever code page 1255 maps it to.
                        If asciiChars(i - 1) = &HFF Then
                            tempString &= " "

                        Else
                            tempString &= Microsoft.VisualBasic.Mid(asciiString, i, 1)
                        End If
                    Next
                    ' 0 to 250 are left-justified in 3 characters; 251 to 255 give three spaces.
                    If tempBytes(30) <= 250 Then ' max 251 settings
                        tempString2 = tempBytes(30).ToString()
                        tempString2 &= Space(3 - tempString2.Length)
                        tempString &= tempString2
                    Else
                        tempString &= Space(3)
                    End If
                    If tempBytes(31) = 0 Then ' max 2 settings
                        tempString &= "0"
                    Else
                        tempString &= "1"
                    End If
                    'add the string to the box
                    'copy before zigbee to the next line
                    Dim temp1 As String = fVXDatFiles((index - 2) \ 2 - 1)
                    ' A line shorter than 42 characters is followed by 56 minus its length spaces.
                    ' A longer one keeps the text GetSubStringToEnd returns from position 40, so
                    ' only the front of the line is replaced.
                    If temp1.Length < 42 Then
                        tempString2 = Space(56 - temp1.Length)
                    Else
                        tempString2 = fVXDatFiles.GetSubStringToEnd((index - 2) \ 2 - 1, 40)
                    End If
                    fVXDatFiles.UpdateListLine(tempString & tempString2, (index - 2) \ 2 - 1)
                    tempBytes.Clear()
                End If

            Case 2000 To 2001
                ' These three pairs use the bytes at the even index and clear at both indexes, so
                ' the odd index's bytes are dropped. Unlike the apartment name, a 0xFF byte here
                ' is not blanked.
                If index = 2000 Then
                    tempString = ""
                    For i = 0 To 15
                        asciiChars(i) = tempBytes(i)
                    Next

                    '//Get the characters as a character array.
                    Dim asciiCharArray(converter.GetCharCount(asciiChars, 0, asciiChars.Length) - 1) As Char
                    converter.GetChars(asciiChars, 0, asciiChars.Length, asciiCharArray, 0)

                    '//Create the string and return it.
                    Dim asciiString As New String(asciiCharArray)
                    For i = 1 To 16 ' name
                        tempString &= Microsoft.VisualBasic.Mid(asciiString, i, 1)
                    Next
                    ' All 16 decoded characters are stored, padding bytes included.
                    fVXDatFiles.UpdateListLine(tempString, 1008) 'if there is no mode name has not been set
                End If
                tempBytes.Clear()
            Case 2002 To 2003
                If index = 2002 Then
                    tempString = ""
                    For i = 0 To 15
                        asciiChars(i) = tempBytes(i)
                    Next

                    '//Get the characters as a character array.
                    Dim asciiCharArray(converter.GetCharCount(asciiChars, 0, asciiChars.Length) - 1) As Char
                    converter.GetChars(asciiChars, 0, asciiChars.Length, asciiCharArray, 0)

                    '//Create the string and return it.
                    Dim asciiString As New String(asciiCharArray)
                    For i = 1 To 16 ' name
                        tempString &= Microsoft.VisualBasic.Mid(asciiString, i, 1)
                    Next
                    fVXDatFiles.UpdateListLine(tempString, 1017) 'if there is no mode name has not been set
                End If
                tempBytes.Clear()
            Case 2004 To 2005
                If index = 2004 Then
                    tempString = ""
                    For i = 0 To 15
                        asciiChars(i) = tempBytes(i)
                    Next

                    '//Get the characters as a character array.
                    Dim asciiCharArray(converter.GetCharCount(asciiChars, 0, asciiChars.Length) - 1) As Char
                    converter.GetChars(asciiChars, 0, asciiChars.Length, asciiCharArray, 0)

                    '//Create the string and return it.
                    Dim asciiString As New String(asciiCharArray)
                    For i = 1 To 16 ' name
                        tempString &= Microsoft.VisualBasic.Mid(asciiString, i, 1)
                    Next
                    fVXDatFiles.UpdateListLine(tempString, 1033) 'LR ring turn on message name
                End If
                tempBytes.Clear()
            ' Indexes above 2005 only empty the buffer.
            Case Else
                tempBytes.Clear()

        End Select
    End Sub

    ''' <summary>
    ''' Each call stores 16 bytes at offset (index - 2048) * 16, so indexes 2048 to 2922 fill
    ''' offsets 0 to 13999, exactly 2800 records of 5 bytes. The records are formatted only at index
    ''' 2922 and read whatever the table holds, so the table must hold at least 14000 bytes.
    ''' </summary>
    Private Sub Download4212Codes(ByRef index As Integer, ByRef tempBytes As List(Of Byte), ByRef UserCodeTable As Byte())
        Dim i As Integer = 0
        Dim j As Integer
        Dim tempInt As Integer
        Dim tempString, tempString2, lineString As String
        Dim theBitArray As BitArray
        Dim theShortByteArray As Byte() = New Byte(1) {}
        'put all the table to the list first
        For i = 0 To 15
            ' tempBytes must hold at least 16 bytes; they are copied and then the buffer is
            ' cleared.
            UserCodeTable((index - 2048) * 16 + i) = tempBytes(i)
        Next
        tempBytes.Clear()

        If index = 2922 Then
            For i = 0 To 2799
                lineString = "" 'send to UpdateList to 4212 settings.
                tempInt = i + 1
                tempString = tempInt.ToString()
                ' The record number 1 to 2800 is left-justified in 4 characters.
                If tempString.Length < 4 Then
                    lineString = tempString & Space(4 - tempString.Length)
                Else
                    lineString = tempString
                End If

                'position 5 to 7 table1 up down both (type code1 code2)
                'position 8 to 15table 2 type
                'positon 16 - 21 or yellow tuned 1 to 3
                'postion 22 to 23 red yellow 1s
                'position 24 user and brake code
                theShortByteArray(1) = UserCodeTable(i * 5 + 0)
                theShortByteArray(0) = UserCodeTable(i * 5 + 1)
                ' Byte 0 is the high byte and byte 1 the low byte. Only bits 0 to 14 are added to
                ' the value; bit 15 is kept as a flag at the end of the line. Example: 0x80, 0x05
                ' gives value 5 with flag 1.
                theBitArray = New BitArray(theShortByteArray)
                tempInt = theShortByteArray(0)
                If theBitArray(8) Then tempInt += 256
                If theBitArray(9) Then tempInt += 512
                If theBitArray(10) Then tempInt += 1024
                If theBitArray(11) Then tempInt += 2048
                If theBitArray(12) Then tempInt += 4096
                If theBitArray(13) Then tempInt += 8192
                If theBitArray(14) Then tempInt += 16384

                'Check for point Real
                tempString = ""
                ' Values 1 to 999 show as numbers; "TTT" marks 3000 when mnu4212 is checked and
                ' 20000 when it is not; every other value shows blank.
                If mnu4212.Checked Then
                    If tempInt > 0 And tempInt <= 999 Then
                        tempString = tempInt.ToString()
                    Else
                        If tempInt = 3000 Then tempString = "TTT"
                    End If
                Else
                    If tempInt > 0 And tempInt <= 999 Then
                        tempString = tempInt.ToString()
                    Else
                        If tempInt = 20000 Then tempString = "TTT"
                    End If

                End If

                ' The value field is right-justified in positions 5 to 7.
                If tempString.Length < 3 Then tempString = Space(3 - tempString.Length) & tempString
                lineString &= tempString
                ' A value of 0 fails the tempInt <> 0 test, so its hex bytes are still written.
                ' Only nonzero values outside the accepted set get six spaces and "0".
                If Microsoft.VisualBasic.Trim(tempString) = "" And tempInt <> 0 Then
                    lineString &= Space(6)
                    lineString &= "0"
                Else
                    ' Bytes 2 to 4 are written as two-digit hex, filling positions 8 to 13.
                    tempString = Hex(UserCodeTable(i * 5 + 2))
                    If tempString.Length = 1 Then
                        lineString &= "0" & tempString
                    Else
                        lineString &= tempString
                    End If
                    tempString = Hex(UserCodeTable(i * 5 + 3))
                    If tempString.Length = 1 Then
                        lineString &= "0" & tempString
                    Else
                        lineString &= tempString
                    End If
                    tempString = Hex(UserCodeTable(i * 5 + 4))
                    If tempString.Length = 1 Then
                        lineString &= "0" & tempString
                    Else
                        lineString &= tempString
                    End If

                    ' Hex letters in positions 8 to 13 become spaces. Example: 0x12, 0x3A, 0xFF
                    ' gives "123   ".
                    For j = 8 To 13
                        If Not IsNumeric(Microsoft.VisualBasic.Mid(lineString, j, 1)) Then Mid(lineString, j, 1) = " "

                    Next
                    ' Both branches give a 14-character line: label 4, value 3, code 6 and flag 1.
                    If theBitArray(15) Then
                        lineString &= "1"
                    Else

                        lineString &= "0"
                    End If
                End If

                If fVXDatFiles(1043) = "1" Then
                    tempString2 = fVXDatFiles(i + 5000)
                    ' Mid statements replace text in place and never make tempString2 longer.
                    ' Positions 5 to 7 take the value, and positions 25 to 30 take only 6 of the
                    ' up to 7 source characters, because the length argument caps the copy.
                    Mid(tempString2, 5, 3) = Mid(lineString, 5, 3)
                    Mid(tempString2, 25, 6) = Mid(lineString, 8, 13)
                    ' Position 24 takes the flag at position 14.
                    Mid(tempString2, 24, 1) = Mid(lineString, 14, 1)
                    fVXDatFiles.UpdateListLine(tempString2, i + 5000)

                End If

                fVXDatFiles.UpdateListLine(lineString, i + 1300)
            Next
        End If

    End Sub
    ''' <summary>
    ''' Each call stores 16 bytes at offset (index - 2923) * 16, so indexes 2923 to 3972 fill
    ''' offsets 0 to 16799, which is 2800 records of 6 bytes. The records are formatted only at
    ''' index 3972, and the table must hold at least 16800 bytes.
    ''' </summary>
    Private Sub Download4212Prox(ByRef index As Integer, ByRef tempBytes As List(Of Byte), ByRef UserProxTable As Byte())
        Dim tempInt As Integer
        Dim tempString As String = ""
        Dim tempString2 As String = ""
        Dim tempString3 As String = ""
        Dim theShortByteArray As Byte() = New Byte(1) {}
        Dim i As Integer = 0
        Dim theBitArray As BitArray
        'put all the table to the list first
        For i = 0 To 15
            UserProxTable((index - 2923) * 16 + i) = tempBytes(i)
        Next
        tempBytes.Clear()

        If index = 3972 Then
            For i = 0 To 2799
                Dim tempInt2 As Integer = i + 1
                tempString = tempInt2.ToString()
                If tempString.Length < 4 Then
                    tempString2 = tempString & Space(4 - tempString.Length)
                Else
                    tempString2 = tempString
                End If
                'position 5 to 7 table1 up down both (type code1 code2)
                'position 8 to 15table 2 type
                'positon 16 - 21 or yellow tuned 1 to 3
                'postion 22 to 23 red yellow 1s
                'position 24 user and brake code
                theShortByteArray(1) = UserProxTable(i * 6 + 0)
                theShortByteArray(0) = UserProxTable(i * 6 + 1)
                ' Same 15-bit value and range test as Download4212Codes: bytes 0 and 1 high byte
                ' first, with bit 15 left for the flag.
                theBitArray = New BitArray(theShortByteArray)
                tempInt = theShortByteArray(0)
                If theBitArray(8) Then tempInt += 256
                If theBitArray(9) Then tempInt += 512
                If theBitArray(10) Then tempInt += 1024
                If theBitArray(11) Then tempInt += 2048
                If theBitArray(12) Then tempInt += 4096
                If theBitArray(13) Then tempInt += 8192
                If theBitArray(14) Then tempInt += 16384

                'Check for point Real
                tempString = ""
                If mnu4212.Checked Then
                    If tempInt > 0 And tempInt <= 999 Then
                        tempString = tempInt.ToString()
                    Else
                        If tempInt = 3000 Then tempString = "TTT"
                    End If
                Else
                    If tempInt > 0 And tempInt <= 999 Then
                        tempString = tempInt.ToString()
                    Else
                        If tempInt = 20000 Then tempString = "TTT"
                    End If

                End If
                If tempString.Length < 3 Then tempString = Space(3 - tempString.Length) & tempString

                tempString2 &= tempString
                ' Unlike Download4212Codes, a value of 0 also takes this branch, so the record
                ' gets 16 spaces and "0".
                If Microsoft.VisualBasic.Trim(tempString) = "" Then
                    tempString2 &= Space(16)
                    tempString2 &= "0"
                Else
                    ' Bytes 2 and 3 form a full 16-bit number, right-justified in 8 characters.
                    ' Example: 0x30, 0x39 gives "   12345"; 0 gives eight spaces.
                    theShortByteArray(1) = UserProxTable(i * 6 + 2)
                    theShortByteArray(0) = UserProxTable(i * 6 + 3)
                    theBitArray = New BitArray(theShortByteArray)
                    tempInt = theShortByteArray(0)
                    If theBitArray(8) Then tempInt += 256
                    If theBitArray(9) Then tempInt += 512
                    If theBitArray(10) Then tempInt += 1024
                    If theBitArray(11) Then tempInt += 2048
                    If theBitArray(12) Then tempInt += 4096
                    If theBitArray(13) Then tempInt += 8192
                    If theBitArray(14) Then tempInt += 16384
                    If theBitArray(15) Then tempInt += 32768
                    If tempInt = 0 Then tempString = "" Else tempString = tempInt.ToString()
                    If tempString.Length < 8 Then tempString = Space(8 - tempString.Length) & tempString
                    tempString2 &= tempString
                    theShortByteArray(1) = UserProxTable(i * 6 + 4)
                    theShortByteArray(0) = UserProxTable(i * 6 + 5)
                    theBitArray = New BitArray(theShortByteArray)
                    tempInt = theShortByteArray(0)
                    If theBitArray(8) Then tempInt += 256
                    If theBitArray(9) Then tempInt += 512
                    If theBitArray(10) Then tempInt += 1024
                    If theBitArray(11) Then tempInt += 2048
                    If theBitArray(12) Then tempInt += 4096
                    If theBitArray(13) Then tempInt += 8192
                    If theBitArray(14) Then tempInt += 16384
                    If theBitArray(15) Then tempInt += 32768
                    If tempInt = 0 Then tempString = "" Else tempString = tempInt.ToString()
                    If tempString.Length < 8 Then tempString = Space(8 - tempString.Length) & tempString
                    tempString2 &= tempString
                    ' theBitArray was replaced for the two numbers above, so it is rebuilt from
                    ' bytes 0 and 1 to read the flag in bit 15.
                    theShortByteArray(1) = UserProxTable(i * 6 + 0)
                    theShortByteArray(0) = UserProxTable(i * 6 + 1)
                    theBitArray = New BitArray(theShortByteArray)
                    If theBitArray(15) Then tempString2 &= "1" Else tempString2 &= "0"
                End If
                ' The text built so far is 24 characters long. The rest of line i + 5000 is kept
                ' from position 24, and if that call throws, 26 spaces are used instead.
                Try
                    tempString3 = fVXDatFiles.GetSubStringToEnd(i + 5000, 24)
                Catch ex As Exception
                    tempString3 = Space(26)
                End Try
                fVXDatFiles.UpdateListLine(tempString2 & tempString3, i + 5000)
            Next
        End If

    End Sub
End Class
