' Sends 201 fixed 32-byte records to the radio over VXSerialPort, one byte at a time, and checks
' that each byte comes back unchanged. After CheckMasterCode succeeds, record 0 is a settings
' record built from fVXDatFiles entries 1047, 1048, 1020, 1014 and 1015. Records 1 to 200 are
' built from the fixed-column text lines fVXDatFiles(0) to fVXDatFiles(199). With UploadType
' "BLOCK", lines that do not belong to the block chosen in ToolStripBlockNumber are sent with a
' blank name and telephone. A timeout or a wrong echo stops the whole upload with a message naming
' the record index, and the progress bar and status text are reset both on that failure and on
' completion.
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    'Variables
    '====================================================================
    '====================================================================

    Private Sub UploadCST2310(ByVal UploadType As String)
        Dim InData As Byte
        Dim UpOK As Boolean
        Dim Line As String
        Dim Temp As Integer
        Dim Delta As Integer
        Dim Temps1 As String = ""
        Dim SerialOut(31) As Byte
        Dim BuffOut As New List(Of Byte)
        Dim fragmentpart As String
        Dim Letter As String = ""
        Dim error_mess As String
        '2014-12-08
        Dim MasterCodeFailed As Boolean

        temps1 = ""
        UpOK = False
        MasterCodeFailed = False

        'MASTER code and HEADER
        If (Debug_EN) Then
            TBDebug.Text += "HEADER BYTE & MASTER CODE" + vbNewLine
        End If
        temps1 = "T"
        fVXSerial.SetSerialPort("LocalReceive")
        'fucction for all VX but VX1? I think is ok for every one also for VX1 because VX1 is handled in more parallel function  
        MasterCodeFailed = CheckMasterCode(temps1)
        If MasterCodeFailed Then
            'Exit from uploading
            Exit Sub
        End If

        ' The timer stays off between bytes and is only enabled while waiting for an echo; the
        ' one-second pause falls between the master code exchange and the first record.
        serialTimer.Enabled = False
        Threading.Thread.Sleep(1000)
        ToolStripProgressBar1.Value = 0
        ' There are 201 steps, one per record from Temp = 0 to 200, so the bar is full after the
        ' last record.
        ToolStripProgressBar1.Maximum = 200 + 1
        If UploadType = "BLOCK" Then
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture) + " (" + RM.GetString("BlockID", culture) + " " + (ToolStripBlockNumber.SelectedIndex + 1).ToString + ")"
        Else
            fVXSerial.InfoStatus = RM.GetString("Uploading", culture)
        End If

        UpdateView()
        ' Each pass builds one 32-byte record into BuffOut and sends it; the label shows Temp / 2
        ' as a percentage, e.g. Temp 100 shows 50%.
        For Temp = 0 To 200
            'CODICE HEADER COME CST2X00?
            ToolStripStatusLabel1.Text = " " + ((Temp / 2).ToString("F0", System.Globalization.CultureInfo.InvariantCulture)) + "%"

            Select Case Temp
                Case 0  'SETTINGS WORD
                    If (Debug_EN) Then
                        TBDebug.Text += "SETTINGS WORD" + vbNewLine
                    End If
                    ' Settings record layout: 20 filler bytes of &HFF, then the mode, set, VOX and
                    ' SLB bytes (24 so far), six TOT digit bytes, the delta byte and one &HFF,
                    ' giving 32.
                    BuffOut.Clear()
                    For I = 0 To 19
                        BuffOut.Add(&HFF)
                    Next
                    'MODO
                    Line = Trim(fVXDatFiles(1047))
                    If Line = "1" Then
                        BuffOut.Add(&H1)
                    Else
                        BuffOut.Add(&H0)
                    End If
                    'SET
                    Line = Trim(fVXDatFiles(1048))
                    ' Only "1" and "2" are passed through; any other set value, including a blank,
                    ' is sent as 0.
                    If Line = "1" Then
                        BuffOut.Add(&H1)
                    ElseIf Line = "2" Then
                        BuffOut.Add(&H2)
                    Else
                        BuffOut.Add(&H0)
                    End If
                    'VOX
                    If Trim(fVXDatFiles(1020)) = "Main" Then
                        BuffOut.Add(&H1)
                    Else
                        BuffOut.Add(&H0)
                    End If
                    'SLB
                    'vx2x02PC does not control sensitivity for wide and narrow band
                    'so I will put VX2X in narrow band
                    BuffOut.Add(&H1)
                    'TOT Delay
                    Line = Trim(fVXDatFiles(1014))
                    ' Each TOT character becomes its digit value, e.g. "30" gives 3, 0, and any
                    ' non-digit becomes &HFF; the padding below then fills to six bytes, so "30"
                    ' is followed by four &HFF.
                    For I = 1 To Line.Length
                        If Not (Mid(Line, I, 1) Like "[0-9]") Then
                            BuffOut.Add(&HFF)
                        Else
                            BuffOut.Add(CInt(Mid(Line, I, 1)))
                        End If
                    Next
                    'FILL EMPTY
                    If Line.Length < 6 Then
                        For I = 1 To 6 - Line.Length
                            BuffOut.Add(&HFF)
                        Next
                    End If
                    'DELTAL
                    Delta = Trim(fVXDatFiles(1015))
                    ' Delta is read from a string and must be 0 to 255 to convert into a byte
                    ' here.
                    BuffOut.Add(Delta)
                    BuffOut.Add(&HFF)

                Case 1 To 200   'USER WORD
                    If (Debug_EN) Then
                        TBDebug.Text += "USER WORD " + Temp.ToString + vbNewLine
                    End If
                    BuffOut.Clear()

                    Line = fVXDatFiles(Temp - 1)
                    If UploadType = "BLOCK" Then
                        'If SelectedIndex is -1 then procedure are not use for EEPROM transfer from serial 1 to serial 2
                        If ToolStripBlockNumber.SelectedIndex <> -1 Then
                            'Check for blank block number
                            Try
                                ' Columns 13-14 hold the block number. A blank value, a different
                                ' block, or text that CInt cannot parse (caught below) blanks both
                                ' the name (columns 21-36) and the telephone (columns 4-9). The
                                ' Mid statement overwrites in place, so the line keeps its length
                                ' and later column reads stay aligned.
                                If Trim(Mid(Line, 13, 2)) = "" Then
                                    'If the block is empty clear everything 
                                    'set the Block Name To Blank and the tel number to Blank
                                    Mid(Line, 21, 16) = Space(16)
                                    Mid(Line, 4, 6) = Space(6)

                                ElseIf CInt(Trim(Mid(Line, 13, 2))) <> ToolStripBlockNumber.SelectedIndex + 1 Then
                                    'If block number not matching set the Block Name To Blank and the tel number to Blank
                                    Mid(Line, 21, 16) = Space(16)
                                    Mid(Line, 4, 6) = Space(6)
                                End If
                            Catch ex As Exception
                                Mid(Line, 21, 16) = Space(16)
                                Mid(Line, 4, 6) = Space(6)
                            End Try
                        End If
                    End If
                    'NOME FONIA RUBRICA
                    fragmentpart = Mid(Line, 21, 16)
                    ' An all-blank name marks the entry as empty by sending &HFF as the first
                    ' byte; the other 15 bytes are still sent as character codes, so blanks go out
                    ' as &H20.
                    If Trim(fragmentpart) = "" Then
                        BuffOut.Add(&HFF)
                    Else
                        BuffOut.Add(AscW(Mid(fragmentpart, 1, 1)))
                    End If
                    For I = 2 To 16
                        BuffOut.Add(AscW(Mid(fragmentpart, I, 1)))
                    Next

                    'TELEFONO
                    fragmentpart = Mid(Line, 4, 6)

                    ' Characters above '9' (code 57) become spaces, then the trim and pad shift
                    ' the remaining characters left, e.g. "AB1234" becomes "  1234", then "1234",
                    ' then "1234  ".
                    If UploadType = "BLOCK" And RemoveLettersToolStripMenuItem.Checked Then
                        'Remove Letters in Telephone number
                        '------------------------------------------------
                        For I = 1 To 6
                            If Asc(Mid(fragmentpart, I, 1)) > 57 Then
                                Mid(fragmentpart, I, 1) = " "
                            End If
                        Next
                        'trim fragmentpart
                        fragmentpart = Trim(fragmentpart)

                        If fragmentpart.Length <> 6 Then
                            fragmentpart &= Space(6 - fragmentpart.Length)
                        End If
                    End If

                    ' For each telephone character, a space becomes &HFF and a digit is converted
                    ' from its text to its value ("7" gives 7). Anything above '9' is uppercased
                    ' and offset by 48, e.g. "a" becomes "A" (65) and is sent as 17.
                    For I = 1 To 6
                        'Check for numbers or letters (Frequency Name letters stating in ascii from A)
                        'manage char A to Z and CR (System.String.Empty) hex 20
                        'it is complex and stupid but for know (Now is East) it is ok
                        If Mid(fragmentpart, I, 1) = " " Then
                            BuffOut.Add(&HFF)

                        ElseIf Asc(Mid(fragmentpart, I, 1)) > 57 Then
                            Try
                                Letter = Mid(fragmentpart, I, 1).ToUpper
                            Catch ex As Exception
                                Letter = Mid(fragmentpart, I, 1)
                            End Try
                            BuffOut.Add(Asc(Letter) - 48)
                        Else
                            BuffOut.Add(Mid(fragmentpart, I, 1))
                        End If
                    Next

                    'give number from 0 to 9 
                    'added 2013-02-22
                    'GAL/Analog Channel
                    fragmentpart = Trim(Mid(Line, 10, 3))
                    ' A blank channel field (columns 10-12) is sent as &HFF; otherwise its number
                    ' must fit in a byte.
                    If fragmentpart = "" Then
                        BuffOut.Add(&HFF)
                    Else
                        BuffOut.Add(CInt(fragmentpart))
                    End If
                    'Block number
                    fragmentpart = Trim(Mid(Line, 13, 2))
                    ' A blank block field is sent as block 1.
                    If fragmentpart = "" Then
                        BuffOut.Add(&H1)
                    Else
                        BuffOut.Add(CInt(fragmentpart))
                    End If
                    'FILL EMPTY
                    For I = 24 To 31
                        BuffOut.Add(&HFF)
                    Next
                Case Else       'REMAINING
                    BuffOut.Clear()
                    For I = 0 To 31
                        BuffOut.Add(&HFF)
                    Next
            End Select

            ' Only the first 32 bytes of BuffOut are sent, so each record branch must produce at
            ' least 32.
            For I = 0 To 31
                SerialOut(I) = BuffOut(I)
            Next

            'SEND DATA
            For I = 0 To 31
                ' The input buffer is cleared before each byte so that the byte read back can only
                ' be the echo of this one.
                VXSerialPort.DiscardInBuffer()
                VXSerialPort.Write(SerialOut, I, 1)
                If Debug_EN Then
                    TBDebug.Text = Me.TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & SerialOut(I).ToString & vbNewLine
                End If
                fVXSerial.SerialTimeout = 20
                serialTimer.Enabled = True
                ' Waits for one reply byte, with SerialTimeout set to 20 and serialTimer running;
                ' DoEvents keeps the form's messages processed during the wait. A SerialTimeout of
                ' 0 after the loop counts as no reply.
                Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0
                    My.Application.DoEvents()
                Loop
                serialTimer.Enabled = False
                'Ora controllare la risposta e comptarla con quanto inviato
                If Not fVXSerial.SerialTimeout = 0 Then
                    InData = VXSerialPort.ReadByte
                    If (Debug_EN) Then
                        TBDebug.Text = Me.TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & InData.ToString & vbNewLine
                    End If
                    If InData = SerialOut(I) Then
                        UpOK = True
                    Else
                        UpOK = False
                    End If
                Else
                    UpOK = False
                End If
                ' A single missing or different echo ends the upload at once, and the message
                ' shows Temp so the failing record is known.
                If Not UpOK Then
                    error_mess = RM.GetString("UploadError", culture)
                    MsgBox(error_mess & "(" & Temp.ToString & ")")
                    ToolStripProgressBar1.Value = 0
                    fVXSerial.InfoStatus = ""
                    ToolStripStatusLabel1.Text = ""
                    UpdateView()
                    Exit Sub
                End If
            Next
            ' The bar advances only after all 32 bytes of a record have been confirmed.
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub

End Class
