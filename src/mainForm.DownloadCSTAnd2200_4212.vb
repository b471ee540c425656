' Reads a unit's memory over VXSerialPort block by block and writes it into the list held by
' fVXDatFiles, in three routines that differ in block size, block count and layout. Each routine
' sets the port for local receive and calls CheckMasterCode with a command letter, returning at
' once if that reports True. It then loops over a fixed number of blocks, pumping events with
' DoEvents until a full block is buffered or fVXSerial.SerialTimeout reaches zero; a timeout ends
' the download. The two CST routines decode 32-byte blocks themselves, while Download2200_4212
' passes 16-byte blocks to helper methods chosen by block number. The progress bar, status label
' and InfoStatus are reset on every exit once the download has started.
Imports Microsoft.VisualBasic.FileIO
Imports System.Threading

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads 201 blocks of 32 bytes (a = 0 to 200). Block 0 fills settings lines, and each block a
    ''' from 1 to 200 rewrites list line a - 1.
    ''' </summary>
    Private Sub DownloadCST2310()
        Dim VXData(19) As Byte
        Dim ComandRx As String = ""
        Dim MasterFlag As Boolean
        Dim Str As String
        Dim ProgrammingMode As Boolean = False
        Dim retVal As Boolean
        Dim index As Integer
        Dim dialCode As Integer
        Dim UpdateStatus As String

        Dim VXDataList As New List(Of Byte)
        Str = ""
        MasterFlag = False
        ComandRx = "R"
        fVXSerial.SetSerialPort("LocalReceive")
        ' A True result from CheckMasterCode with command "R" ends the routine before progress or
        ' status are touched.
        retVal = CheckMasterCode(ComandRx)
        If retVal = True Then Exit Sub
        serialTimer.Enabled = False

        ' The form's thread sleeps a full second here before the first block is awaited.
        Thread.Sleep(1000)

        ToolStripProgressBar1.Value = 0
        ' Maximum 201 equals the number of blocks, because the bar is incremented once per block.
        ToolStripProgressBar1.Maximum = 201
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        For a As Integer = 0 To 200
            ' Each block gets a fresh timeout of 20. Nothing inside the wait loop lowers
            ' SerialTimeout, so a timeout depends on work done while serialTimer is enabled and
            ' DoEvents processes pending events.
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            While (fVXSerial.SerialTimeout > 0) And (VXSerialPort.BytesToRead < 32)
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            ' Checked again because the wait also ends on timeout. A short block shows the error,
            ' clears the status display and exits, and list lines written by earlier blocks stay
            ' as they are.
            If VXSerialPort.BytesToRead < 32 Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            Else
                ' The percentage is a / 2 with no decimals. For example, a = 100 gives " 50%" and
                ' a = 200 gives " 100%".
                ToolStripStatusLabel1.Text = " " + (a / 2).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) + "%"
            End If
            VXDataList.Clear()
            ' Exactly 32 bytes are read, so any extra buffered bytes count toward the next block's
            ' wait.
            For b As Integer = 0 To 31
                VXDataList.Add(VXSerialPort.ReadByte)
            Next
            ' Debug output appends a 12-hour timestamp and all 32 bytes as decimal numbers,
            ' followed by CR LF.
            If Debug_EN = True Then
                TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + VXDataList(0).ToString + " "
                For b As Integer = 1 To 31
                    TBDebug.Text = TBDebug.Text + VXDataList(b).ToString + " "
                Next
                TBDebug.Text = TBDebug.Text + Chr(&HD) + Chr(&HA)
            End If
            Select Case a
                Case 0
                    dialCode = VXDataList(20)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("1", 1047)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1047)
                    End If
                    dialCode = VXDataList(21)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("1", 1048)
                    ElseIf dialCode = 2 Then
                        fVXDatFiles.UpdateListLine("2", 1048)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1048)
                    End If
                    dialCode = VXDataList(22)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("Main", 1020)
                    Else
                        fVXDatFiles.UpdateListLine("Local", 1020)
                    End If
                    fVXDatFiles.UpdateListLine("1", 1012)
                    Str = ""
                    ' Bytes 24 to 29 are each written as their decimal value, or as a space when
                    ' above 57. A value of 12 adds two characters, so this field has no fixed
                    ' width.
                    For index = 24 To 29
                        If VXDataList(index) > 57 Then
                            Str = Str + " "
                        Else
                            Str = Str + VXDataList(index).ToString
                        End If
                    Next
                    fVXDatFiles.UpdateListLine(Str, 1014)
                    fVXDatFiles.UpdateListLine(VXDataList(30).ToString, 1015)
                Case 1 To 200
                    ' Each data line starts with the block number padded to 3 characters; for
                    ' example, a = 7 gives "7  ".
                    Str = a.ToString
                    Str = Str + Space(3 - Str.Length)
                    ' For every byte up to 126, both branches give ChrW(byte + 48), because digits
                    ' 0 to 9 print as characters 48 to 57. For example, 5 gives "5" and 10 gives
                    ' ":". Bytes above 126 become a space, so this field is always 6 characters.
                    For index = 16 To 21
                        If (VXDataList(index) > 9) And (VXDataList(index) <= 126) Then
                            Str = Str + ChrW(VXDataList(index) + 48).ToString
                        ElseIf VXDataList(index) > 126 Then
                            Str = Str + " "
                        Else
                            Str = Str + VXDataList(index).ToString
                        End If
                    Next
                    ' Byte 22 is written left-aligned in 3 characters when it is at most 180,
                    ' otherwise as 3 spaces. Byte 23 is handled the same way in 2 characters when
                    ' it is at most 32.
                    If VXDataList(22) <= 180 Then
                        UpdateStatus = VXDataList(22).ToString
                        UpdateStatus = UpdateStatus + Space(3 - UpdateStatus.Length)
                        Str = Str + UpdateStatus
                    Else
                        Str = Str + Space(3)
                    End If
                    If VXDataList(23) <= 32 Then
                        UpdateStatus = VXDataList(23).ToString
                        UpdateStatus = UpdateStatus + Space(2 - UpdateStatus.Length)
                        Str = Str + UpdateStatus
                    Else
                        Str = Str + Space(2)
                    End If
                    ' Bytes 24 to 29 are not read for data blocks; six spaces keep the prefix
                    ' width fixed.
                    For index = 24 To 29
                        Str = Str + " "
                    Next
                    ' Bytes from 20 to 125 are copied as characters and others become spaces,
                    ' adding 16 characters. The prefix is then 3 + 6 + 3 + 2 + 6 + 16 = 36
                    ' characters.
                    For index = 0 To 15
                        If (VXDataList(index) < 126) And (VXDataList(index) >= 20) Then
                            Str = Str + ChrW(VXDataList(index))
                        Else
                            Str = Str + " "
                        End If
                    Next
                    ' The 36 new characters replace the start of line a - 1, and the text
                    ' GetSubStringToEnd returns for that line from position 36 is appended. Any
                    ' change to the field widths above must therefore keep the prefix at 36.
                    UpdateStatus = fVXDatFiles.GetSubStringToEnd(a - 1, 36)
                    fVXDatFiles.UpdateListLine(Str + UpdateStatus, a - 1)
                Case Else

            End Select
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub
    ''' <summary>
    ''' Uses the same block protocol as DownloadCST2310. The block count depends on CST2210_998, and
    ''' block 0 carries more settings.
    ''' </summary>
    Private Sub DownloadCST2210()
        Dim VXData(19) As Byte
        Dim ComandRx As String = ""
        Dim MasterFlag As Boolean
        Dim UpdateStatus As String
        Dim ProgrammingMode As Boolean = False
        Dim retVal As Boolean
        Dim index As Integer
        Dim dialCode As Integer
        Dim Str As String
        Dim DataMax As Integer
        Dim ScaleMax As Double

        Dim VXDataList As New List(Of Byte)
        UpdateStatus = ""
        MasterFlag = False
        ComandRx = "R"
        fVXSerial.SetSerialPort("LocalReceive")
        retVal = CheckMasterCode(ComandRx)
        If retVal = True Then Exit Sub
        serialTimer.Enabled = False

        Thread.Sleep(1000)

        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        ' DataMax + 1 blocks are read, and ScaleMax is DataMax / 100 so the percentage reaches 100
        ' on the last block. With 500, a = 250 gives " 50%"; with 998, a = 998 gives " 100%".
        If CST2210_998 = True Then
            DataMax = 998
            ToolStripProgressBar1.Maximum = 999
            ScaleMax = 9.98
        Else
            DataMax = 500
            ToolStripProgressBar1.Maximum = 501
            ScaleMax = 5.00
        End If
        For a As Integer = 0 To DataMax
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            While (fVXSerial.SerialTimeout > 0) And (VXSerialPort.BytesToRead < 32)
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            If VXSerialPort.BytesToRead < 32 Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            Else
                ToolStripStatusLabel1.Text = " " + (a / ScaleMax).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) + "%"
            End If
            VXDataList.Clear()
            For b As Integer = 0 To 31
                VXDataList.Add(VXSerialPort.ReadByte)
            Next
            If Debug_EN = True Then
                TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + VXDataList(0).ToString + " "
                For b As Integer = 1 To 31
                    TBDebug.Text = TBDebug.Text + VXDataList(b).ToString + " "
                Next
                TBDebug.Text = TBDebug.Text + Chr(&HD) + Chr(&HA)
            End If
            Select Case a
                Case 0
                    dialCode = VXDataList(16)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("Master", 1010)
                    ElseIf dialCode = 2 Then
                        fVXDatFiles.UpdateListLine("Slave", 1010)
                    Else
                        fVXDatFiles.UpdateListLine("None", 1010)
                    End If
                    fVXDatFiles.UpdateListLine(VXDataList(17).ToString, 1067)
                    fVXDatFiles.UpdateListLine(VXDataList(18).ToString, 1068)
                    UpdateStatus = VXDataList(19).ToString
                    If UpdateStatus = "1" Then
                        fVXDatFiles.UpdateListLine("1", 1045)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1045)
                    End If
                    dialCode = VXDataList(20)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("1", 1047)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1047)
                    End If
                    dialCode = VXDataList(21)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("1", 1048)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1048)
                    End If
                    dialCode = VXDataList(22)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("Main", 1020)
                    Else
                        fVXDatFiles.UpdateListLine("Local", 1020)
                    End If
                    dialCode = VXDataList(23)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("Spanish", 1012)
                    Else
                        fVXDatFiles.UpdateListLine("English", 1012)
                    End If
                    UpdateStatus = ""
                    For index = 24 To 29
                        If VXDataList(index) > 57 Then
                            UpdateStatus = UpdateStatus + " "
                        Else
                            UpdateStatus = UpdateStatus + VXDataList(index).ToString
                        End If
                    Next
                    ' This field is built the same way as in DownloadCST2310: decimal values, or a
                    ' space for bytes above 57.
                    fVXDatFiles.UpdateListLine(UpdateStatus, 1014)
                    dialCode = VXDataList(30)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("1", 1069)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1069)
                    End If
                    dialCode = VXDataList(31)
                    If dialCode = 1 Then
                        fVXDatFiles.UpdateListLine("1", 1070)
                    Else
                        fVXDatFiles.UpdateListLine("0", 1070)
                    End If
                Case 1 To DataMax
                    ' The line layout matches DownloadCST2310. Since a is at most 998, the number
                    ' takes at most 3 characters and the Space padding never goes negative.
                    UpdateStatus = a.ToString
                    UpdateStatus = UpdateStatus + Space(3 - UpdateStatus.Length)
                    For index = 16 To 21
                        If (VXDataList(index) > 9) And (VXDataList(index) <= 126) Then
                            UpdateStatus = UpdateStatus + ChrW(VXDataList(index) + 48).ToString
                        ElseIf VXDataList(index) > 126 Then
                            UpdateStatus = UpdateStatus + " "
                        Else
                            UpdateStatus = UpdateStatus + VXDataList(index).ToString
                        End If
                    Next
                    If VXDataList(22) <= 180 Then
                        Str = VXDataList(22).ToString
                        Str = Str + Space(3 - Str.Length)
                        UpdateStatus = UpdateStatus + Str
                    Else
                        UpdateStatus = UpdateStatus + Space(3)
                    End If
                    If VXDataList(23) <= 32 Then
                        Str = VXDataList(23).ToString
                        Str = Str + Space(2 - Str.Length)
                        UpdateStatus = UpdateStatus + Str
                    Else
                        UpdateStatus = UpdateStatus + Space(2)
                    End If
                    For index = 24 To 29
                        UpdateStatus = UpdateStatus + " "
                    Next
                    For index = 0 To 15
                        If (VXDataList(index) < 126) And (VXDataList(index) >= 20) Then
                            UpdateStatus = UpdateStatus + ChrW(VXDataList(index))
                        Else
                            UpdateStatus = UpdateStatus + " "
                        End If
                    Next
                    Str = fVXDatFiles.GetSubStringToEnd(a - 1, 36)
                    fVXDatFiles.UpdateListLine(UpdateStatus + Str, a - 1)
                Case Else

            End Select
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub
    ''' <summary>
    ''' Reads 4037 blocks of 16 bytes after command "h". Each block is routed by its number to a
    ''' helper that receives the shared byte list, plus a section buffer for codes, prox and logo
    ''' blocks.
    ''' </summary>
    Private Sub Download2200_4212()
        Dim VXData(19) As Byte
        Dim ComandRx As String = ""
        Dim MasterFlag As Boolean
        Dim ProgrammingMode As Boolean = False
        Dim retVal As Boolean
        Dim LogoHex(1) As Byte
        Dim characterIndex As Integer = 0
        Dim Logo As String = ""
        Dim ProxName As String = ""


        ' Buffer sizes line up with the block ranges below. 875 code blocks × 16 = 14000 bytes,
        ' 1050 prox blocks × 16 = 16800 bytes, and 64 logo blocks × 16 = 1024 bytes, which is 8192
        ' bits for logoDisplay.
        Dim eepromData(14000) As Byte
        Dim proxData(16800) As Byte
        Dim logoDisplay(8191) As Boolean
        Dim VXDataList As New List(Of Byte)
        MasterFlag = False
        ComandRx = "h"
        fVXSerial.SetSerialPort("LocalReceive")
        retVal = CheckMasterCode(ComandRx)
        If retVal = True Then Exit Sub
        serialTimer.Enabled = False
        ToolStripProgressBar1.Value = 0
        ToolStripProgressBar1.Maximum = 4038
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()
        ' The list is cleared once here rather than per block. Bytes accumulate across reads and
        ' are cleared in this routine only in Case Else, so what each helper sees depends on how
        ' that helper handles the list.
        VXDataList.Clear()

        For a As Integer = 0 To 4036
            ' Each 16-byte block gets a timeout of 50, longer than the CST routines use.
            fVXSerial.SerialTimeout = 50
            serialTimer.Enabled = True
            While (fVXSerial.SerialTimeout > 0) And (VXSerialPort.BytesToRead < 16)
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            ' A missed block shows the error followed by its number. The last block, a = 4036, is
            ' the exception: it ends the routine with only the status reset and no message.
            If VXSerialPort.BytesToRead < 16 Then
                If a < 4036 Then
                    MsgBox(RM.GetString("DownloadError", culture) + a.ToString)
                End If
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                Exit Sub
            Else
                ' a / 40.36 scales 4036 to 100; for example, a = 2018 gives " 50%".
                ToolStripStatusLabel1.Text = " " + (a / 40.36).ToString("F0", System.Globalization.CultureInfo.InvariantCulture) + "%"
            End If
            ' If the receive buffer holds more than 99000 bytes, a warning is shown and reading
            ' continues.
            If VXSerialPort.BytesToRead > 99000 Then
                MsgBox("TO FAST!!!")
            End If
            For b As Integer = 0 To 15
                VXDataList.Add(VXSerialPort.ReadByte)
            Next
            If Debug_EN = True Then
                ' Only the first 100 blocks are logged. The log shows list entries 0 to 15, which
                ' are the current block only when the list was empty before this read.
                If a < 100 Then
                    TBDebug.Text = TBDebug.Text + DateTime.Now.ToString("hh:mm:ss fff") + " <<< " + VXDataList(0).ToString + " "
                    For b As Integer = 1 To 15
                        TBDebug.Text = TBDebug.Text + VXDataList(b).ToString + " "
                    Next
                    TBDebug.Text = TBDebug.Text + Chr(&HD) + Chr(&HA)
                End If
            End If
            ' Blocks 0 to 2047 go to the apartment helper chosen by mnu4212.Checked, 2048 to 2922
            ' to codes, 2923 to 3972 to prox, and 3973 to 4036 to logo. Together these ranges
            ' cover every value of a in the loop.
            Select Case a
                Case 0 To 2047
                    If mnu4212.Checked = True Then
                        Download4212Apartments(a, VXDataList)
                    Else
                        Download4312Apartments(a, VXDataList)
                    End If
                Case 2048 To (2048 + 874)
                    Download4212Codes(a, VXDataList, eepromData)
                Case 2923 To (2923 + 1049)
                    Download4212Prox(a, VXDataList, proxData)
                Case 3973 To (3973 + 63)
                    Download4212Logo(a, VXDataList, logoDisplay)
                Case Else
                    VXDataList.Clear()
            End Select
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
    End Sub
End Class
