' Event handlers on the main form that edit records and talk to a serial-connected panel. The
' security-level handler rebuilds the tab layout and swaps the separate code and prox menus for
' combined ones. The name autofill rewrites the name field of a range of fVXDatFiles records. The
' combined download and upload handlers run a code transfer and then a prox transfer, waking the
' panel before each and sharing MasterCode, firmwareVersion and PanelType with the master-code
' dialog. The two trade buttons send a door command and then a checksummed time packet over
' VXSerialPort, retrying on busy or silent replies.
Imports System.IO.Ports
Imports System.Text
Imports System.Resources

Partial Public Class mainForm
    Inherits Form

#Region " Class Level Variables "

#Region " Process Control Buttons "

    Private Sub CBSecurityLevel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBSecurityLevel.SelectedIndexChanged

        Dim Loop1 As Integer
        Dim Loop2 As Integer

        ' With neither panel menu checked, the handler returns before the stored line, tabs or
        ' menus change.
        If Not mnu4212.Checked And Not mnu4312.Checked Then Exit Sub
        If CBSecurityLevel.SelectedIndex <= 0 Then
            fVXDatFiles.UpdateListLine("0", 1043)
        Else
            fVXDatFiles.UpdateListLine("1", 1043)
        End If
        ' The control is hidden while pages are removed and reinserted, then shown again at the
        ' end of the handler.
        Me.TabControl1.Visible = False

        If CBSecurityLevel.SelectedIndex = 1 Then

            CBMode.SelectedIndex = 1
            CBMode.Enabled = False
            ' All seven pages are removed before any insert, so the Insert positions below are
            ' absolute and no page appears twice. TabPage1 and TabPage4 are not reinserted in
            ' either branch.
            Me.TabControl1.TabPages.Remove(TabPage1)
            Me.TabControl1.TabPages.Remove(TabPage2)
            Me.TabControl1.TabPages.Remove(TabPage3)
            Me.TabControl1.TabPages.Remove(TabPage4)
            Me.TabControl1.TabPages.Remove(TabPage5)
            Me.TabControl1.TabPages.Remove(TabPage6)
            Me.TabControl1.TabPages.Remove(TabPage7)
            Me.TabControl1.TabPages.Insert(0, Me.TabPage5)
            Me.TabControl1.TabPages.Insert(1, Me.TabPage2)
            Me.TabControl1.TabPages.Insert(2, Me.TabPage3)
            Me.TabControl1.TabPages.Insert(3, Me.TabPage7)

            ' In the combined layout TabPage7 carries both code and prox access, and its title
            ' changes to match.
            Me.TabPage7.Text = RM.GetString("ProxCodeAccess", culture)
            mnuDownloadCodes.Visible = False
            mnuDownloadProx.Visible = False
            mnuDownloadCodesProx.Visible = True
            mnuUploadCode.Visible = False
            mnuUploadProx.Visible = False
            mnuUploadCodeProx.Visible = True

            ' ProxAccessCode is indexed 0 to 9 here and below, so it needs at least ten entries.
            For Loop1 = 0 To 9

                ProxAccessCode(Loop1).Enabled = True

            Next Loop1

        Else

            CBMode.Enabled = True
            Me.TabControl1.TabPages.Remove(TabPage1)
            Me.TabControl1.TabPages.Remove(TabPage2)
            Me.TabControl1.TabPages.Remove(TabPage3)
            Me.TabControl1.TabPages.Remove(TabPage4)
            Me.TabControl1.TabPages.Remove(TabPage5)
            Me.TabControl1.TabPages.Remove(TabPage6)
            Me.TabControl1.TabPages.Remove(TabPage7)
            Me.TabControl1.TabPages.Insert(0, Me.TabPage5)
            Me.TabControl1.TabPages.Insert(1, Me.TabPage2)
            Me.TabControl1.TabPages.Insert(2, Me.TabPage3)
            Me.TabControl1.TabPages.Insert(3, Me.TabPage6)
            Me.TabControl1.TabPages.Insert(4, Me.TabPage7)
            Me.TabPage7.Text = RM.GetString("ProxAccess", culture)

            mnuDownloadCodes.Visible = True
            mnuDownloadProx.Visible = True
            mnuDownloadCodesProx.Visible = False
            mnuUploadCode.Visible = True
            mnuUploadProx.Visible = True
            mnuUploadCodeProx.Visible = False

            For Loop2 = 0 To 9

                ProxAccessCode(Loop2).Enabled = False

            Next Loop2

        End If
        Me.TabControl1.Visible = True


    End Sub

    ''' <summary>
    ''' Builds each name from the mnuTextName template, where every "#" becomes the trimmed
    ''' characters 4 to 9 of that record. For example, template "Door #" and "  12  " at positions 4
    ''' to 9 give "Door 12", which is padded with nine spaces to 16 characters and written into
    ''' characters 21 to 36 of the record.
    ''' </summary>
    Private Sub mnuNameAutofillStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNameAutofillStart.Click

        Dim dataBuf As String
        Dim nameBuf As String = ""
        Dim LoopVar As Integer
        Dim LoopVar2 As Integer
        Dim TMPerror As Exception
        Dim TMPLoop As Integer
        Dim MsgBoxResult As DialogResult
        Dim StartRecord As Integer
        Dim EndRecord As Integer

        updatedatList()

        ' Reassigning Text lets each combo box match typed text to an item, so SelectedIndex
        ' reflects the typed entry before it is checked.
        mnuMemFromName.Text = mnuMemFromName.Text
        mnuToMemName.Text = mnuToMemName.Text

        If mnuMemFromName.SelectedIndex = -1 Or mnuToMemName.SelectedIndex = -1 Or Trim(mnuMemFromName.Text) = "" Then
            MsgBox(RM.GetString("AutoNameError", culture))
            Exit Sub
        End If

        ' A reversed range is rejected instead of being swapped.
        If mnuMemFromName.SelectedIndex > mnuToMemName.SelectedIndex Then
            MsgBox(RM.GetString("AutoNameError", culture))
            Exit Sub
        End If

        MsgBoxResult = MessageBox.Show(RM.GetString("AutoFillCheck", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If MsgBoxResult = DialogResult.No Then
            Exit Sub
        End If

        ' Cursor changes are wrapped so that a failure there cannot stop the fill.
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch TMPerror
        End Try

        dataBuf = ""
        ' The +1 here and the -1 below cancel, so combo item i maps to fVXDatFiles(i).
        StartRecord = mnuMemFromName.SelectedIndex + 1
        EndRecord = mnuToMemName.SelectedIndex + 1
        For TMPLoop = StartRecord To EndRecord
            Try
                dataBuf = fVXDatFiles(TMPLoop - 1)
                For LoopVar2 = 1 To Me.mnuTextName.Text.Length
                    If (Mid(Me.mnuTextName.Text, LoopVar2, 1) <> "#") Then
                        nameBuf = nameBuf.Insert(nameBuf.Length, (Mid(Me.mnuTextName.Text, LoopVar2, 1)))
                    Else
                        ' Every "#" in the template receives the same substring.
                        nameBuf = nameBuf.Insert(nameBuf.Length, (Trim(Mid(dataBuf, 4, 6))))
                    End If
                Next
                ' Names shorter than 16 are space-padded, so a shorter name cannot leave part of
                ' the old name behind. The Mid statement below writes at most 16 characters, so a
                ' longer name is cut off.
                If nameBuf.Length < 16 Then nameBuf = nameBuf.Insert(nameBuf.Length, (Space(16 - nameBuf.Length)))
                Mid(dataBuf, 21, 16) = nameBuf
                fVXDatFiles.UpdateListLine(dataBuf, TMPLoop - 1)
                dataBuf = ""
            Catch TMPerror
                ' Any exception while handling a record replaces the whole line with this marker
                ' and moves on to the next record.
                dataBuf = "                    LINE CORRUPTED  "
                fVXDatFiles.UpdateListLine(dataBuf, TMPLoop - 1)
                dataBuf = ""
            End Try
            ' nameBuf is built by appending, so it must be cleared for each record or names would
            ' accumulate.
            nameBuf = ""
        Next

        UpdateView()
        ' Clearing the range and template means the next run needs fresh input.
        mnuMemFromName.SelectedIndex = -1
        mnuToMemName.SelectedIndex = -1
        mnuTextName.Text = ""

        Try
            Me.Cursor = Cursors.Default
        Catch TMPerror
        End Try

    End Sub

    ''' <summary>
    ''' Downloads codes and then prox data in one run. The dialog's firmware and panel type are kept
    ''' even when the run is cancelled. A blank code cancels only while its text box is enabled, so
    ''' a disabled box lets an empty master code through.
    ''' </summary>
    Private Sub mnuDownloadCodesProx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDownloadCodesProx.Click

        Dim TMPMasterCode As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim ConnectStatus As Boolean = False

        DisableButtons()
        updatedatList()
        UpdateView()
        TMPMasterCode.ShowDialog()
        Dim TMPmasterCode2 As String = Trim(TMPMasterCode.TBMasterCode.Text)
        firmwareVersion = TMPMasterCode.CBFireware.SelectedIndex
        PanelType = TMPMasterCode.CBType.SelectedIndex
        If Trim(TMPmasterCode2) = "" And TMPMasterCode.TBMasterCode.Enabled = True Then
            TMPMasterCode.Dispose()
            EnableButtons()
            Exit Sub
        End If
        TMPMasterCode.Dispose()

        MasterCode = TMPmasterCode2

        Me.Refresh()
        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor
        ' ConnectStatus starts False and is read after Wake4212 returns. Only True lets the
        ' transfer go on.
        Wake4212(ConnectStatus)
        If ConnectStatus = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        ' The baud menu ticks are kept in step with the port rate forced for the transfer.
        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200
        DownloadCodes()
        ' Blocks the UI thread for five seconds, then wakes the panel again before the prox
        ' transfer.
        System.Threading.Thread.Sleep(5000)
        Wake4212(ConnectStatus)
        If ConnectStatus = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            Exit Sub
        End If

        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200
        DownloadProx()

        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
        ' UpdateSystem runs only on a full success; the failure exits above skip it.
        UpdateSystem()

    End Sub

#End Region

    ''' <summary>
    ''' Uploads codes and then prox data in one run. Before each upload CheckMasterCode is called
    ''' with a section letter: "c" for codes and "p" for prox. The status, list buffer and count
    ''' variables are shared by both uploads.
    ''' </summary>
    Private Sub mnuUploadCodeProx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUploadCodeProx.Click


        Dim TMPMasterCode As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim ConnectStatus As Boolean = False
        Dim MPstrBuf As String = ""
        Dim MPSucess As Boolean = False
        Dim MPListBuf As New List(Of Byte)
        Dim LoopVar As Integer
        Dim RetVar As Boolean
        Dim LovVar2 As Integer

        DisableButtons()
        updatedatList()
        UpdateView()
        TMPMasterCode.ShowDialog()
        Dim TMPmasterCode2 As String = Trim(TMPMasterCode.TBMasterCode.Text)
        firmwareVersion = TMPMasterCode.CBFireware.SelectedIndex
        PanelType = TMPMasterCode.CBType.SelectedIndex
        If Trim(TMPmasterCode2) = "" And TMPMasterCode.TBMasterCode.Enabled = True Then
            TMPMasterCode.Dispose()
            EnableButtons()
            Exit Sub
        End If
        TMPMasterCode.Dispose()

        MasterCode = TMPmasterCode2

        Me.Refresh()
        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor
        If mnu4212.Checked Or mnu4312.Checked Then
            ' Up to three wake attempts, with a three-second sleep after each failure, including
            ' the last. Three failures add about nine seconds before the error.
            For LoopVar = 0 To 2
                ConnectStatus = SendWake("?")
                If ConnectStatus Then Exit For
                System.Threading.Thread.Sleep(3000)
            Next LoopVar
            If ConnectStatus = False Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()
                Exit Sub
            End If
        End If


        MPstrBuf = "c"
        fVXSerial.SetSerialPort("LocalReceive")
        ' A True result from CheckMasterCode aborts the run; False lets the upload continue.
        RetVar = CheckMasterCode(MPstrBuf)
        If RetVar Then
            EnableButtons()
            Exit Sub
        End If

        ' serialTimer is switched off before the upload starts.
        serialTimer.Enabled = False
        ToolStripProgressBar1.Maximum = 100
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("UploadingCodes", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        Upload4212Code(MPSucess, MPListBuf, LovVar2)

        ' If the code upload fails, the prox upload is never attempted.
        If MPSucess = False Then
            EnableButtons()
            Exit Sub
        End If

        System.Threading.Thread.Sleep(5000)

        ' The second wake uses Wake4212 rather than the SendWake retry loop used for the first.
        If mnu4212.Checked Or mnu4312.Checked Then
            Wake4212(ConnectStatus)
            If ConnectStatus = False Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()
                Exit Sub
            End If
        End If


        MPstrBuf = "p"
        fVXSerial.SetSerialPort("LocalReceive")
        RetVar = CheckMasterCode(MPstrBuf)
        If RetVar Then
            EnableButtons()
            Exit Sub
        End If

        serialTimer.Enabled = False
        ToolStripProgressBar1.Maximum = 100
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("UploadingProx", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        ' MPSucess, MPListBuf and LovVar2 still hold what the code upload left in them.
        Upload4212Prox(MPSucess, MPListBuf, LovVar2)

        If MPSucess = False Then
            EnableButtons()
            Exit Sub
        End If

        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()


    End Sub

#End Region

    ''' <summary>
    ''' Sends the start-time command in two packets: a three-byte command with the door number, then
    ''' second, minute, hour, a checksum byte and &amp;HD. Each byte is written separately with at
    ''' least 1 ms between bytes.
    ''' </summary>
    Private Sub BuSetTradeStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuSetTradeStart.Click

        Dim TMPData(8) As Byte
        Dim TMPByte() As Byte
        Dim TMPLoopVar1 As Integer
        Dim TMPLoopVar2 As Integer
        Dim TMPLoopVar3 As Integer
        Dim TMPReceiveByte As Byte
        Dim TMPVar1 As Double
        Dim RetVar As Boolean = False
        Dim Success As Boolean

        Me.Cursor = Cursors.WaitCursor
        fVXSerial.SetSerialPort("LocalReceive")
        For TMPLoopVar3 = 0 To 2
            ' The "!" wake is tried up to three times, three seconds apart.
            RetVar = SendWake("!")
            If RetVar Then Exit For
            System.Threading.Thread.Sleep(3000)
        Next TMPLoopVar3
        If RetVar = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        TMPVar1 = 1.0
        Dim stp As New Stopwatch
        stp.Restart()
        ' This busy-wait pumps messages through DoEvents, so the form stays responsive, but other
        ' handlers can also run during the wait.
        While stp.ElapsedMilliseconds < TMPVar1
            My.Application.DoEvents()
        End While
        stp.Stop()
        TMPData(0) = &H53
        ' Door numbers start at 1. No selection (index -1) sends 0.
        TMPData(1) = CBDoorNo4212.SelectedIndex + 1
        TMPData(2) = &HD
        ' Stale input is discarded so the reply check later cannot read an old byte.
        VXSerialPort.DiscardInBuffer()
        For TMPLoopVar1 = 0 To 2
            VXSerialPort.Write(TMPData, TMPLoopVar1, 1)
            If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & TMPData(TMPLoopVar1).ToString & vbCrLf

            TMPVar1 = 1.0
            stp.Restart()
            While stp.ElapsedMilliseconds < TMPVar1
                My.Application.DoEvents()
            End While
            stp.Stop()
        Next TMPLoopVar1

        TMPVar1 = 100.0
        stp.Restart()
        While stp.ElapsedMilliseconds < TMPVar1
            My.Application.DoEvents()
        End While
        stp.Stop()
        TMPData(0) = ConvertToBCD(TradeStartTime.Value.Second.ToString.PadLeft(2, "0"))

        TMPData(1) = ConvertToBCD(TradeStartTime.Value.Minute.ToString.PadLeft(2, "0"))

        TMPData(2) = ConvertToBCD(TradeStartTime.Value.Hour.ToString.PadLeft(2, "0"))

        ' CInt makes the sum an Integer, so it cannot overflow Byte. On a little-endian machine
        ' GetBytes puts the low byte first. For example, &H56 + &H34 + &H12 = &H9C is sent as
        ' &H9C, and a sum of &H1A0 is sent as &HA0.
        TMPLoopVar3 = CInt(TMPData(0)) + TMPData(1) + TMPData(2)
        TMPByte = BitConverter.GetBytes(TMPLoopVar3)
        TMPData(3) = TMPByte(0)
        TMPData(4) = &HD


        ' The time packet is sent up to three times. A busy reply or no reply retries after one
        ' second; &H50 or any other byte ends the loop at once.
        For TMPLoopVar3 = 1 To 3

            VXSerialPort.DiscardInBuffer()
            For TMPLoopVar1 = 0 To 4
                VXSerialPort.Write(TMPData, TMPLoopVar1, 1)
                If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & TMPData(TMPLoopVar1).ToString & vbCrLf

                TMPVar1 = 1.0
                stp.Restart()
                While stp.ElapsedMilliseconds < TMPVar1
                    My.Application.DoEvents()
                End While
                stp.Stop()
            Next TMPLoopVar1

            ' The wait ends when a byte arrives or SerialTimeout drops to 0; serialTimer runs only
            ' during this wait.
            fVXSerial.SerialTimeout = 3
            serialTimer.Enabled = True
            While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            ' A nonzero timeout means a byte arrived first. A byte that lands just as the timeout
            ' hits 0 counts as no reply.
            If fVXSerial.SerialTimeout <> 0 Then
                TMPReceiveByte = VXSerialPort.ReadByte
                If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & TMPReceiveByte.ToString & vbCrLf

                If TMPReceiveByte = &H50 Then

                    Success = True
                    MessageBox.Show(RM.GetString("DeviceSetTradeStart", culture))
                    Exit For
                ElseIf TMPReceiveByte = &H46 Then
                    Success = False
                    '0x46    -       (F) Write Failed.
                    'Means 4212 is busy.Wait at least 1 second after last resave the trade, then re-do this command.
                    TMPVar1 = 1000.0
                    stp.Restart()
                    While stp.ElapsedMilliseconds < TMPVar1
                        My.Application.DoEvents()
                    End While
                    stp.Stop()
                Else
                    Success = False
                    Exit For
                End If
            Else
                Success = False
                TMPVar1 = 1000.0
                stp.Restart()
                While stp.ElapsedMilliseconds < TMPVar1
                    My.Application.DoEvents()
                End While
                stp.Stop()
            End If

        Next TMPLoopVar3
        ' Success is only set True by an &H50 reply, so three busy or silent attempts also end
        ' here with the error.
        If Not Success Then MsgBox(RM.GetString("DownloadErrorQ", culture))
        ' Waits two seconds before receive handling is reset.
        TMPVar1 = 2000.0
        stp.Restart()
        While stp.ElapsedMilliseconds < TMPVar1
            My.Application.DoEvents()
        End While
        stp.Stop()

        fVXSerial.SetSerialPort("ResetReceive")
        Me.Cursor = Cursors.Default

    End Sub


    ''' <summary>
    ''' Same exchange as the start-time button, but the command byte is &amp;H51 and the time comes
    ''' from TradeEndTime.
    ''' </summary>
    Private Sub BuSetTradeEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuSetTradeEnd.Click

        Dim TMPData(8) As Byte
        Dim TMPByte() As Byte
        Dim TMPLoopVar1 As Integer
        Dim TMPLoopVar2 As Integer
        Dim TMPLoopVar3 As Integer
        Dim TMPReceiveByte As Byte
        Dim TMPVar1 As Double
        Dim RetVar As Boolean = False
        Dim Success As Boolean

        Me.Cursor = Cursors.WaitCursor
        fVXSerial.SetSerialPort("LocalReceive")
        ' On a failed wake, receive handling and the cursor are restored before the handler
        ' returns.
        For TMPLoopVar3 = 0 To 2
            RetVar = SendWake("!")
            If RetVar Then Exit For
            System.Threading.Thread.Sleep(3000)
        Next TMPLoopVar3
        If RetVar = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()
            fVXSerial.SetSerialPort("ResetReceive")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        TMPVar1 = 1.0
        Dim stp As New Stopwatch
        stp.Restart()
        While stp.ElapsedMilliseconds < TMPVar1
            My.Application.DoEvents()
        End While
        stp.Stop()
        TMPData(0) = &H51
        ' The door byte uses the same numbering as the start command, so both times target the
        ' same door.
        TMPData(1) = CBDoorNo4212.SelectedIndex + 1
        TMPData(2) = &HD
        VXSerialPort.DiscardInBuffer()
        For TMPLoopVar1 = 0 To 2
            VXSerialPort.Write(TMPData, TMPLoopVar1, 1)
            If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & TMPData(TMPLoopVar1).ToString & vbCrLf

            TMPVar1 = 1.0
            stp.Restart()
            While stp.ElapsedMilliseconds < TMPVar1
                My.Application.DoEvents()
            End While
            stp.Stop()
        Next TMPLoopVar1

        TMPVar1 = 100.0
        stp.Restart()
        While stp.ElapsedMilliseconds < TMPVar1
            My.Application.DoEvents()
        End While
        stp.Stop()
        TMPData(0) = ConvertToBCD(TradeEndTime.Value.Second.ToString.PadLeft(2, "0"))

        TMPData(1) = ConvertToBCD(TradeEndTime.Value.Minute.ToString.PadLeft(2, "0"))

        TMPData(2) = ConvertToBCD(TradeEndTime.Value.Hour.ToString.PadLeft(2, "0"))

        ' The checksum is the low byte of the Integer sum of the three time bytes, as in the start
        ' handler.
        TMPLoopVar3 = CInt(TMPData(0)) + TMPData(1) + TMPData(2)
        TMPByte = BitConverter.GetBytes(TMPLoopVar3)
        TMPData(3) = TMPByte(0)
        TMPData(4) = &HD


        ' Retry rules match the start handler: busy or silent replies retry after one second, up
        ' to three attempts.
        For TMPLoopVar3 = 1 To 3

            VXSerialPort.DiscardInBuffer()
            For TMPLoopVar1 = 0 To 4
                VXSerialPort.Write(TMPData, TMPLoopVar1, 1)
                If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " >>> " & TMPData(TMPLoopVar1).ToString & vbCrLf

                TMPVar1 = 1.0
                stp.Restart()
                While stp.ElapsedMilliseconds < TMPVar1
                    My.Application.DoEvents()
                End While
                stp.Stop()
            Next TMPLoopVar1

            fVXSerial.SerialTimeout = 3
            serialTimer.Enabled = True
            While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead = 0
                My.Application.DoEvents()
            End While
            serialTimer.Enabled = False
            If fVXSerial.SerialTimeout <> 0 Then
                ' Only the first reply byte is read; anything after it stays in the buffer until
                ' the next DiscardInBuffer.
                TMPReceiveByte = VXSerialPort.ReadByte
                If Debug_EN Then TBDebug.Text = TBDebug.Text & DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & TMPReceiveByte.ToString & vbCrLf

                If TMPReceiveByte = &H50 Then

                    Success = True
                    MessageBox.Show(RM.GetString("DeviceSetTradeEnd", culture))
                    Exit For
                ElseIf TMPReceiveByte = &H46 Then
                    Success = False
                    '0x46    -       (F) Write Failed.
                    'Means 4212 is busy.Wait at least 1 second after last resave the trade, then re-do this command.
                    TMPVar1 = 1000.0
                    stp.Restart()
                    While stp.ElapsedMilliseconds < TMPVar1
                        My.Application.DoEvents()
                    End While
                    stp.Stop()
                Else
                    Success = False
                    Exit For
                End If
            Else
                Success = False
                TMPVar1 = 1000.0
                stp.Restart()
                While stp.ElapsedMilliseconds < TMPVar1
                    My.Application.DoEvents()
                End While
                stp.Stop()
            End If

        Next TMPLoopVar3
        ' The error text is shared with the download failures, so it does not name which command
        ' failed.
        If Not Success Then MsgBox(RM.GetString("DownloadErrorQ", culture))
        TMPVar1 = 2000.0
        stp.Restart()
        While stp.ElapsedMilliseconds < TMPVar1
            My.Application.DoEvents()
        End While
        stp.Stop()

        ' Receive handling is reset only after the two-second pause, whether the command succeeded
        ' or not.
        fVXSerial.SetSerialPort("ResetReceive")
        Me.Cursor = Cursors.Default

    End Sub

End Class
