Imports System.Globalization
Imports System.Text
Imports System.Threading

Partial Public Class mainForm
    Inherits Form

    ''' <summary>
    ''' Sends all 2048 records in order and stops at the first record with three F replies or on a
    ''' serial error. TempSpeed and ReceivedAck are written back to the caller; tempBytes is the
    ''' working buffer and holds the last record built.
    ''' </summary>
    Private Sub Upload4312Apartments(ByRef ReceivedAck As Boolean, ByRef tempBytes As List(Of Byte), ByRef TempSpeed As Integer, ByVal UploadType As String)
        Dim NextWord As String = ""
        Dim TempString As String = ""
        Dim TempStr As String
        Dim Outputstring As String
        ' One record on the wire is 18 bytes: 16 data bytes, the checksum low byte, then 13 as
        ' terminator.
        Dim Readbuffer(17) As Byte
        ' Text fields are converted from UTF-16 to Windows code page 1255 to get one byte per
        ' character.
        Dim ramEncoding As Encoding = Encoding.GetEncoding(1255)
        Dim unicodeEncoding As Encoding = Encoding.Unicode
        Dim asciiBytes, convertByte As Byte()
        Dim checksumByte(5) As Byte
        Dim Responsebuffer(4) As Byte
        Dim Checksum As Integer
        Dim timer1 As New Stopwatch()
        Dim LastProgressStr As String = "0"

        Outputstring = ""

        ' when in fast mode then increase the data transfer speed. every time a data word is sent, there is a delay loop 
        UploadSpeed.Text = UploadSpeed.Text
        ' Selection 0 to 9 gives TempSpeed 1 to 10, a multiplier on the per-byte delay below, so a
        ' higher index sends more slowly; no selection falls back to 1.
        If (UploadSpeed.SelectedIndex >= 0) And (UploadSpeed.SelectedIndex <= 9) Then
            TempSpeed = UploadSpeed.SelectedIndex + 1
        Else
            TempSpeed = 1
        End If
        ' 2048 records in fixed slots: 0 filler, 1 to 3 settings, 4 to 1999 directory pairs, 2000
        ' to 2005 three name fields, 2022 to 2023 elevator settings. Every other slot is sent as
        ' sixteen 255 bytes.
        For index As Integer = 0 To 2000 + 47
            Select Case index
                Case 0
                    ' Record 0 is sixteen 255 bytes.
                    tempBytes.Clear()
                    For index1 As Integer = 0 To 15
                        tempBytes.Add(255)
                    Next
                Case 1
                    tempBytes.Clear()
                    tempBytes.Add(255)                  ' network id
                    tempBytes.Add(255)
                    tempBytes.Add(255)
                    TempStr = Trim(fVXDatFiles(1066))
                    If IsNumeric(TempStr) Then
                        Dim tempval As Integer = CInt(TempStr)
                        ' Values 1 to 10 map to 24 to 42 in steps of 2 (1 gives 24, 10 gives 42);
                        ' out-of-range or non-numeric input sends 32.
                        If (tempval < 1) Or (tempval > 10) Then
                            tempval = 32
                        Else
                            tempval = tempval * 2 + 22
                        End If
                        tempBytes.Add(tempval)                  ' network id
                    Else
                        tempBytes.Add(32)                  ' network id
                    End If

                    TempStr = Trim(fVXDatFiles(1064))
                    If IsNumeric(TempStr) Then
                        tempBytes.Add(CInt(TempStr))                  ' Baud rate
                    Else
                        tempBytes.Add(18)                  ' Baud rate
                    End If

                    TempStr = Trim(fVXDatFiles(1057))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Temperature Selected on X02 - disabled
                    Else
                        tempBytes.Add(1)                  ' Temperature Selected on X02 - enabled
                    End If

                    TempStr = Trim(fVXDatFiles(1065))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' FP Temperature Disabled
                    Else
                        tempBytes.Add(1)                  ' FP Temperature enabled
                    End If

                    TempStr = Trim(fVXDatFiles(1058))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Elevator Call Disabled
                    Else
                        tempBytes.Add(1)                  ' Elevator Call enabled
                    End If

                    TempStr = Trim(fVXDatFiles(1059))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Building Call Disabled
                    Else
                        tempBytes.Add(1)                  ' Building Call enabled
                    End If

                    TempStr = Trim(fVXDatFiles(1019))
                    If IsNumeric(TempStr) Then
                        If CInt(TempStr) < 256 Then
                            tempBytes.Add(CInt(TempStr))                  ' Monitor Delay Time
                        Else
                            tempBytes.Add(45)                  ' Monitor Delay Time
                        End If
                    Else
                        tempBytes.Add(45)                  ' Monitor Delay Time
                    End If

                    If IsNumeric(Trim(fVXDatFiles(1060))) Then
                        ' Sent as the value minus one, high byte first: 600 becomes 599 = &H257,
                        ' sent as 2 then 87 (&H57). BitConverter gives the low byte first on
                        ' little-endian Windows, hence index 1 before index 0.
                        Dim word As Integer = CInt(Trim(fVXDatFiles(1060))) - 1
                        Dim bytedata() As Byte = BitConverter.GetBytes(word)
                        tempBytes.Add(bytedata(1))      ' message time	0 - 600 sec
                        tempBytes.Add(bytedata(0))      ' message time	0 - 600 sec
                    Else
                        tempBytes.Add(255)                  ' message time	0 - 600 sec
                        tempBytes.Add(255)                  ' message time	0 - 600 sec
                    End If

                    TempStr = Trim(fVXDatFiles(1062))
                    If IsNumeric(TempStr) Then
                        tempBytes.Add(CInt(TempStr))                  ' elevator delivery message time	0 - 100 sec
                    Else
                        tempBytes.Add(65)                  ' elevator delivery message time	0 - 100 sec
                    End If

                    TempStr = Trim(fVXDatFiles(1061))
                    If IsNumeric(TempStr) Then
                        tempBytes.Add(CInt(TempStr))                  ' lobby delivery message time	0 - 100 sec
                    Else
                        tempBytes.Add(65)                  ' lobby delivery message time	0 - 100 sec
                    End If

                    TempStr = Trim(fVXDatFiles(1063))
                    If IsNumeric(TempStr) Then
                        tempBytes.Add(CInt(TempStr))                  ' Clock Update
                    Else
                        tempBytes.Add(105)                  ' Clock Update
                    End If

                    TempStr = Trim(fVXDatFiles(1020))
                    If TempStr = "Main" Then
                        tempBytes.Add(1)                  ' Unit Type
                    Else
                        tempBytes.Add(0)                  ' Unit Type
                    End If

                Case 2
                    tempBytes.Clear()
                    TempStr = Trim(fVXDatFiles(1044))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Service Mode
                    Else
                        tempBytes.Add(1)                  ' Service Mode
                    End If

                    TempStr = Trim(fVXDatFiles(1041))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Programming Mode
                    Else
                        tempBytes.Add(1)                  ' Programming Mode
                    End If

                    ' Not a straight copy: "0" is sent as 1, "2" as 2 and anything else as 0.
                    TempStr = Trim(fVXDatFiles(1042))
                    If TempStr = "0" Then
                        tempBytes.Add(1)                  ' FP Priority 
                    ElseIf TempStr = "2" Then
                        tempBytes.Add(2)                  ' FP Priority 
                    Else
                        tempBytes.Add(0)                  ' FP Priority 
                    End If

                    TempStr = Trim(fVXDatFiles(1043))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Low Battery Warning	Disabled
                    Else
                        tempBytes.Add(1)                  ' Low Battery Warning	Enabled
                    End If

                    TempStr = Trim(fVXDatFiles(1034))
                    If IsNumeric(TempStr) Then
                        tempBytes.Add(CInt(TempStr))                  ' Telephone Code
                    Else
                        tempBytes.Add(5)                  ' Telephone Code
                    End If

                    TempStr = Trim(fVXDatFiles(1036))
                    If TempStr = "US" Then
                        tempBytes.Add(1)                  ' Telephone Dialing type
                    Else
                        tempBytes.Add(0)                  ' Telephone Dialing type
                    End If

                    TempStr = Trim(fVXDatFiles(1035))
                    For index1 As Integer = 1 To TempStr.Length
                        If Not (Mid(TempStr, index1, 1) Like "[0-9]") Then
                            tempBytes.Add(255)                  ' Telephone Code
                        Else
                            tempBytes.Add(CInt(Mid(TempStr, index1, 1)))                  ' Telephone Code
                        End If
                    Next
                    ' Digit fields are padded to six bytes with 255 for missing digits, e.g. "12"
                    ' sends 1, 2, 255, 255, 255, 255.
                    If TempStr.Length < 6 Then
                        For index1 As Integer = 1 To 6 - TempStr.Length
                            tempBytes.Add(255)                  ' Telephone Code
                        Next
                    End If

                    TempStr = Trim(fVXDatFiles(1037))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Delivery Code Type
                    Else
                        tempBytes.Add(1)                  ' Delivery Code Type
                    End If

                    TempStr = Trim(fVXDatFiles(1039))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Alt FP (C) Ring	0=Disable, 1=Enable
                    Else
                        tempBytes.Add(1)                  ' Alt FP (C) Ring	0=Disable, 1=Enable
                    End If

                    TempStr = Trim(fVXDatFiles(1040))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' Alt E1 Ring	0=Disable, 1=Enable
                    Else
                        tempBytes.Add(1)                  ' Alt E1 Ring	0=Disable, 1=Enable
                    End If

                    TempStr = Trim(fVXDatFiles(1038))
                    If TempStr = "0" Then
                        tempBytes.Add(0)                  ' FP Ring Type	0=Di/Da, 1=Di
                    Else
                        tempBytes.Add(1)                  ' FP Ring Type	0=Di/Da, 1=Di
                    End If


                Case 3
                    tempBytes.Clear()
                    TempStr = Trim(fVXDatFiles(1009))
                    For index1 As Integer = 1 To TempStr.Length
                        If Not (Mid(TempStr, index1, 1) Like "[0-9]") Then
                            tempBytes.Add(255)                  ' Telephone Code
                        Else
                            tempBytes.Add(CInt(Mid(TempStr, index1, 1)))                  ' Telephone Code
                        End If
                    Next
                    If TempStr.Length < 6 Then
                        For index1 As Integer = 1 To 6 - TempStr.Length
                            tempBytes.Add(255)                  ' Telephone Code
                        Next
                    End If

                    TempStr = Trim(fVXDatFiles(1010))
                    Dim masterregister As Integer
                    ' 128 (bit 7) marks master, and the extension number is added into the lower
                    ' bits of the same byte.
                    If TempStr = "Slave" Then                           ' set slave bit 
                        masterregister = 0
                    Else
                        masterregister = 128                            ' Type = master
                    End If
                    TempStr = Trim(fVXDatFiles(1011))                   ' extension
                    masterregister += CInt(TempStr)                     ' in master register is coded as a values 0 to 128
                    tempBytes.Add(masterregister)                       ' set loop-in location


                    Dim masterregister1 As Integer
                    TempStr = Trim(fVXDatFiles(1012))                   ' voice prompts
                    ' Language sits in the upper four bits in steps of 16, and the sound selection
                    ' below is added into the lowest bits; Hebrew with Combined gives 208 + 2 =
                    ' 210. An unknown language gives 0.
                    Select Case TempStr
                        Case "Italian"
                            masterregister1 = 16
                        Case "Spanish"
                            masterregister1 = 32
                        Case "Portugeuse"
                            masterregister1 = 48
                        Case "French"
                            masterregister1 = 64
                        Case "German"
                            masterregister1 = 80
                        Case "Czech"
                            masterregister1 = 96
                        Case "Croatian"
                            masterregister1 = 112
                        Case "Danish"
                            masterregister1 = 128
                        Case "Polish"
                            masterregister1 = 144
                        Case "Slovenian"
                            masterregister1 = 160
                        Case "Dutch"
                            masterregister1 = 176
                        Case "Norwegian"
                            masterregister1 = 192
                        Case "Hebrew"
                            masterregister1 = 208
                        Case Else
                            masterregister1 = 0
                    End Select
                    TempStr = Trim(fVXDatFiles(1013))                   ' Vox selected sounds
                    Select Case TempStr
                        Case "None"
                            masterregister1 += 0
                        Case "Individual"
                            masterregister1 += 1
                        Case "Combined"
                            masterregister1 += 2
                        Case Else           ' no change
                    End Select
                    tempBytes.Add(masterregister1)      ' sound master register

                    TempStr = Trim(fVXDatFiles(1014))
                    For index1 As Integer = 1 To TempStr.Length
                        If Not (Mid(TempStr, index1, 1) Like "[0-9]") Then
                            tempBytes.Add(255)                  ' Telephone Code
                        Else
                            tempBytes.Add(CInt(Mid(TempStr, index1, 1)))                  ' Telephone Code
                        End If
                    Next
                    If TempStr.Length < 6 Then
                        For index1 As Integer = 1 To 6 - TempStr.Length
                            tempBytes.Add(255)                  ' Telephone Code
                        Next
                    End If

                    tempBytes.Add(CInt(Trim(fVXDatFiles(1015))))      ' message volume
                    tempBytes.Add(CInt(Trim(fVXDatFiles(1016))))      ' speaker volume

                Case 4 To 1999  ' directory locations
                    tempBytes.Clear()
                    ' Two consecutive records share one directory entry: index 4 and 5 both read
                    ' entry 0, and 1998 and 1999 both read entry 997. Records 4 to 1999 therefore
                    ' cover entries 0 to 997.
                    TempStr = fVXDatFiles((index - 2) \ 2 - 1)
                    ' A blank entry becomes 56 spaces so that every Mid below, reaching at most
                    ' position 40, returns spaces rather than a shorter string.
                    If Trim(TempStr) = "" Then
                        TempStr = "                                                        "
                    End If
                    If index Mod 2 = 0 Then             ' index is even
                        ' get primary name in the form of a byte array
                        ' even addresses are for name primary

                        NextWord = Mid$(TempStr, 21, 16)
                        convertByte = unicodeEncoding.GetBytes(NextWord)
                        asciiBytes = Encoding.Convert(unicodeEncoding, ramEncoding, convertByte)

                        ' A blank name is marked by 255 in its first byte; the other 15 bytes are
                        ' still the converted spaces.
                        If Trim(NextWord) = "" Then                 ' don't upload the temporary name
                            tempBytes.Add(255)
                        Else
                            tempBytes.Add(asciiBytes(0))                ' store the first character anyway
                        End If
                        ' add in each character until reach end of string
                        For index1 As Integer = 1 To asciiBytes.Length - 1
                            tempBytes.Add(asciiBytes(index1))       ' add character to buffer
                        Next
                        ' Padding with 20 keeps the record at 16 bytes. Code page 1255 is
                        ' single-byte, so 16 characters give at most 16 bytes.
                        If asciiBytes.Length < 16 Then
                            For index1 As Integer = 1 To 16 - asciiBytes.Length
                                tempBytes.Add(20)
                            Next
                        End If
                    Else                                    ' index is odd
                        ' get primary apt # in the form of a byte array
                        ' odd addresses are for apartment number
                        NextWord = Mid$(TempStr, 4, 6)

                        ' Only a BLOCK upload with the menu option checked strips letters. "A12
                        ' " becomes " 12   ", is trimmed and padded back to six characters as "12
                        ' ", so the digits move to the left.
                        If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked Then
                            ' find the location of the letters in the apt number
                            For index1 As Integer = 1 To 6
                                If Asc(Mid$(NextWord, index1, 1)) > 57 Then         ' if letter
                                    Mid(NextWord, index1, 1) = " "                  ' convert to space
                                End If
                            Next
                            NextWord = Trim(NextWord)
                            If NextWord.Length <> 6 Then
                                NextWord = NextWord & Space(6 - NextWord.Length)
                            End If
                        End If

                        For index1 As Integer = 1 To 6
                            If Mid(NextWord, index1, 1) = " " OrElse Asc(Mid$(NextWord, index1, 1)) < 48 Then              ' if blank then enter 255 for a blank
                                tempBytes.Add(255)
                            Else
                                If Asc(Mid$(NextWord, index1, 1)) > 57 Then      ' if letter
                                    Try
                                        TempString = Mid$(NextWord, index1, 1).ToUpper
                                    Catch ex As Exception
                                        TempString = Mid$(NextWord, index1, 1)
                                    End Try
                                    ' Letters are stored as their code minus 48 after
                                    ' upper-casing, so A (65) is sent as 17 and a lower-case a
                                    ' also as 17; digits are sent as their own value 0 to 9.
                                    tempBytes.Add(CByte(Asc(TempString) - 48))
                                Else
                                    tempBytes.Add(CByte(Mid$(NextWord, index1, 1)))             ' otherwise store the character
                                End If
                            End If
                        Next

                        Try
                            ' Blank, above 255 or non-numeric all send 255.
                            NextWord = Trim(Mid(TempStr, 10, 3))     ' get the apartment sub number
                            If NextWord = "" Then
                                tempBytes.Add(255)                  ' Telephone Code
                            ElseIf CInt(NextWord) > 255 Then
                                tempBytes.Add(255)                  ' Telephone Code
                            Else
                                tempBytes.Add(CInt(NextWord))                  ' Telephone Code
                            End If
                        Catch ex As Exception
                            tempBytes.Add(255)                  ' Telephone Code
                        End Try
                        NextWord = Trim(Mid(TempStr, 13, 2))         ' get the floor number
                        ' A blank floor is sent as 1, not 255.
                        If NextWord = "" Then
                            tempBytes.Add(1)                  ' Telephone Code
                        Else
                            tempBytes.Add(CInt(NextWord))                  ' Telephone Code
                        End If

                        NextWord = Mid$(TempStr, 15, 6)             ' get the secondary apt # in the form of a byte array
                        For index1 As Integer = 1 To 6
                            If Mid$(NextWord, index1, 1) = " " Then              ' if blank then enter 255 for a blank
                                tempBytes.Add(255)
                            ElseIf Asc(Mid$(NextWord, index1, 1)) > 57 Then      ' if letter
                                tempBytes.Add(CByte(Asc(Mid$(NextWord, index1, 1).ToUpper) - 48))
                            Else
                                tempBytes.Add(CByte(Mid$(NextWord, index1, 1)))             ' otherwise store the character
                            End If
                        Next

                        NextWord = Trim(Mid(TempStr, 37, 3))         ' get the phone number

                        If NextWord = "" Then
                            tempBytes.Add(255)                  ' Telephone Code
                        Else
                            Try
                                tempBytes.Add(CInt(NextWord))                  ' Telephone Code
                            Catch ex As Exception
                                tempBytes.Add(255)                  ' Telephone Code
                            End Try
                        End If


                        NextWord = Trim(Mid(TempStr, 40, 1))         ' get the active 
                        ' Only an explicit "0" sends 0; any other character, including blank,
                        ' sends 255.
                        If NextWord = "0" Then
                            tempBytes.Add(0)                  ' Telephone Code
                        Else
                            tempBytes.Add(255)                  ' Telephone Code
                        End If
                    End If

                Case 2000 To 2001 ' primary or secondary name
                    tempBytes.Clear()
                    If index = 2000 Then
                        ' Only the first 16 characters are sent; shorter names are padded with 32,
                        ' unlike directory names, which are padded with 20.
                        TempString = Mid(fVXDatFiles(1008), 1, 16)
                        tempBytes.Clear()
                        If Trim(TempString) = "" Then
                            For index1 As Integer = 1 To 16
                                tempBytes.Add(32)                 ' pad with spaces to 16 characters
                            Next
                        Else
                            convertByte = unicodeEncoding.GetBytes(TempString)
                            asciiBytes = Encoding.Convert(unicodeEncoding, ramEncoding, convertByte)
                            ' add in each character until reach end of string
                            For index1 As Integer = 0 To asciiBytes.Count - 1
                                tempBytes.Add(asciiBytes(index1))       ' add character to buffer
                            Next
                            If asciiBytes.Count < 16 Then
                                For index1 As Integer = 1 To 16 - asciiBytes.Count
                                    tempBytes.Add(32)                 ' pad with spaces to 16 characters
                                Next
                            End If
                        End If
                    Else
                        ' The second record of each name pair is sixteen copies of a fixed filler
                        ' byte that differs per pair (121, 101, 115).
                        For index1 As Integer = 17 To 32
                            tempBytes.Add(121)                 ' add unused bytes to the secondary name field
                        Next
                    End If
                Case 2002 To 2003 ' primary or secondary name
                    tempBytes.Clear()
                    If index = 2002 Then
                        TempString = Mid(fVXDatFiles(1017), 1, 16)
                        tempBytes.Clear()
                        If Trim(TempString) = "" Then
                            For index1 As Integer = 1 To 16
                                tempBytes.Add(32)                 ' pad with spaces to 16 characters
                            Next
                        Else
                            convertByte = unicodeEncoding.GetBytes(TempString)
                            asciiBytes = Encoding.Convert(unicodeEncoding, ramEncoding, convertByte)
                            ' add in each character until reach end of string
                            For index1 As Integer = 0 To asciiBytes.Count - 1
                                tempBytes.Add(asciiBytes(index1))       ' add character to buffer
                            Next
                            If asciiBytes.Count < 16 Then
                                For index1 As Integer = 1 To 16 - asciiBytes.Count
                                    tempBytes.Add(32)                 ' pad with spaces to 16 characters
                                Next
                            End If
                        End If
                    Else
                        For index1 As Integer = 17 To 32
                            tempBytes.Add(101)                 ' add unused bytes to the secondary name field
                        Next
                    End If
                Case 2004 To 2005 ' primary or secondary name
                    tempBytes.Clear()
                    If index = 2004 Then
                        TempString = Mid(fVXDatFiles(1033), 1, 16)
                        tempBytes.Clear()
                        If Trim(TempString) = "" Then
                            For index1 As Integer = 1 To 16
                                tempBytes.Add(32)                 ' pad with spaces to 16 characters
                            Next
                        Else
                            convertByte = unicodeEncoding.GetBytes(TempString)
                            asciiBytes = Encoding.Convert(unicodeEncoding, ramEncoding, convertByte)
                            ' add in each character until reach end of string
                            For index1 As Integer = 0 To asciiBytes.Count - 1
                                tempBytes.Add(asciiBytes(index1))       ' add character to buffer
                            Next
                            If asciiBytes.Count < 16 Then
                                For index1 As Integer = 1 To 16 - asciiBytes.Count
                                    tempBytes.Add(32)                 ' pad with spaces to 16 characters
                                Next
                            End If
                        End If
                    Else
                        For index1 As Integer = 17 To 32
                            tempBytes.Add(115)                 ' add unused bytes to the secondary name field
                        Next
                    End If
                Case 2022 To 2023 ' elevator calls
                    tempBytes.Clear()
                    If index = 2022 Then
                        TempString = Trim(fVXDatFiles(1020))
                        If TempString = "Main" Then
                            tempBytes.Add(1)                  ' Unit Type
                        Else
                            tempBytes.Add(0)                  ' Unit Type
                        End If

                        TempString = Trim(fVXDatFiles(1045))
                        If TempString = "1" Then
                            tempBytes.Add(1)                  ' Unit Type
                        Else
                            tempBytes.Add(0)                  ' Unit Type
                        End If

                        TempString = Trim(fVXDatFiles(1019))
                        If IsNumeric(TempString) Then
                            ' Values of 256 or more do not fit a byte and fall back to 45, as does
                            ' non-numeric input.
                            If (CInt(TempString)) < 256 Then
                                tempBytes.Add(CInt(TempString))                  '  Monitor Delay
                            Else
                                tempBytes.Add(45)                  '  Monitor Delay
                            End If
                        Else
                            tempBytes.Add(45)                  '  Monitor Delay
                        End If

                        ' Pads the record to 16 bytes after the three settings.
                        For index1 As Integer = 3 To 15
                            tempBytes.Add(255)                 ' unused data bytes that are not transmitted
                        Next
                    Else
                        For index1 As Integer = 0 To 15
                            tempBytes.Add(255)                 ' unused data bytes that are not transmitted
                        Next
                    End If
                Case Else
                    tempBytes.Clear()
                    For index1 As Integer = 0 To 15
                        tempBytes.Add(255)                 ' unused data bytes that are not transmitted
                    Next
            End Select
            ' calculata a checksum
            Checksum = 0
            ' Every case must leave at least 16 bytes in tempBytes, because only the first 16 are
            ' copied and summed. The sum is cut to its low byte, e.g. sixteen 255 bytes sum to
            ' 4080 = &HFF0, so 240 is sent.
            For index1 As Integer = 0 To 15
                Readbuffer(index1) = tempBytes(index1)
                Checksum = Checksum + tempBytes(index1)
            Next
            checksumByte = BitConverter.GetBytes(Checksum)
            Readbuffer(16) = checksumByte(0)                    ' checksum low byte
            Readbuffer(17) = 13                                 ' end of word byte
            ' send the data

            For index1 As Integer = 1 To 3              ' try up to 3 times to read 
                ' send the data
                Try
                    ' Leftover bytes are discarded before each attempt so an earlier reply is not
                    ' read as the answer to this record.
                    If (VXSerialPort.BytesToRead > 0) Then
                        VXSerialPort.DiscardInBuffer()
                    End If

                    For index2 As Integer = 0 To 17
                        VXSerialPort.Write(Readbuffer, index2, 1)
                        ' Sent bytes are logged only for the first 100 records; replies are logged
                        ' for every record.
                        If (Debug_EN = True) And (index < 100) Then
                            TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " >>> " + Readbuffer(index2).ToString & vbCrLf
                        End If
                        ' Busy-wait after each byte of 100 microseconds times TempSpeed. With a 10
                        ' MHz Stopwatch.Frequency that is 1000 ticks at speed 1 and 10000 at speed
                        ' 10, so the 18 bytes of a record take roughly 1.8 to 18 ms plus the reply
                        ' wait.
                        Dim ticks_per_microseconds As Double = Stopwatch.Frequency * (10 ^ -6) * 100 * TempSpeed     ' ticks/sec then divided by 1000000
                        timer1.Restart()                                        ' start the timer
                        Do While timer1.ElapsedTicks < ticks_per_microseconds       ' delay for 100 microseconds times the speed setting
                        Loop
                        timer1.Stop()
                    Next

                    ' wait up to 500 milliseconds for a response from the vx2000
                    Dim ticks_per_milliseconds As Double = Stopwatch.Frequency * (10 ^ -3) * 500     ' ticks/sec then divided by 1000 to convert to milliseconds
                    ' Waits up to 500 ms, ending early as soon as any byte arrives.
                    timer1.Restart()                                        ' start the timer
                    Do While (timer1.ElapsedTicks < ticks_per_milliseconds) And (VXSerialPort.BytesToRead = 0)
                    Loop
                    timer1.Stop()

                    If (VXSerialPort.BytesToRead <> 0) Then
                        Dim DataByte As Byte
                        DataByte = VXSerialPort.ReadByte
                        If (Debug_EN = True) Then
                            TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + DataByte.ToString & vbCrLf
                        End If
                        ' A P reply counts as success and an F means the device rejected the
                        ' checksum. Any other byte, or no reply at all within the wait, is also
                        ' taken as acknowledged, so only an F ever causes a resend.
                        If DataByte = &H50 Then                               'successful reply
                            ReceivedAck = True
                            Exit For
                        ElseIf DataByte = &H46 Then				' checksum failed
                            ReceivedAck = False
                            Outputstring = Outputstring + "[Received F," + index.ToString + "] "
                            ' Waits 2 ms before resending the same record.
                            System.Threading.Thread.Sleep(2)      ' was 10 - changed to 2
                        Else
                            ReceivedAck = True
                            Exit For
                        End If
                    Else                                    ' -> if there was no acknowledge error
                        ReceivedAck = True
                        Exit For
                    End If
                Catch ex As Exception               ' fix for USB bluetooth disconect
                    ' A serial exception ends the whole upload at once and marks the port offline,
                    ' leaving the progress bar and status label as they were.
                    MsgBox(RM.GetString("ComLost", culture))
                    fVXSerial.OnlineStatus = False
                    ReceivedAck = False
                    Exit Sub
                End Try
            Next
            ' Pause of UploadWordDelay milliseconds between records, after the reply has been
            ' handled.
            Dim ticks_per_milliseconds1 As Double = Stopwatch.Frequency * (10 ^ -3) * (1 * UploadWordDelay)     ' ticks/sec then divided by 1000 to convert to milliseconds
            timer1.Restart()                                        ' start the timer
            Do While (timer1.ElapsedTicks < ticks_per_milliseconds1)
            Loop
            timer1.Stop()

            ' ReceivedAck holds the result of the last attempt, so this is reached only after
            ' three F replies in a row; Outputstring then lists each rejected record index.
            If ReceivedAck = False Then
                MsgBox(RM.GetString("UploadError", culture) + " (" + index.ToString + ") " + Outputstring)
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub ' if we tried 3 times then we have a problem
            End If
            ' Percentage is index / 20.47, so 2047 gives 100. The bar advances one step and the
            ' form repaints only when the rounded percent changes, about 100 times in all.
            If LastProgressStr <> (index / 20.47).ToString("F0", CultureInfo.InvariantCulture) Then
                LastProgressStr = (index / 20.47).ToString("F0", CultureInfo.InvariantCulture)
                ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
                ToolStripStatusLabel1.Text = " " + (index / 20.47).ToString("F0", CultureInfo.InvariantCulture) + "%"
                Me.Refresh()
            End If
        Next
        Dim ticks_per_milliseconds2 As Double = Stopwatch.Frequency * (10 ^ -3) * 10     ' ticks/sec then divided by 1000 to convert to milliseconds
        timer1.Restart()                                        ' start the timer
        ' After the last record, waits up to 10 ms or until a byte arrives; anything received is
        ' left in the buffer.
        Do Until (timer1.ElapsedTicks >= ticks_per_milliseconds2) Or (VXSerialPort.BytesToRead > 0)
        Loop
        timer1.Stop()

    End Sub
End Class
