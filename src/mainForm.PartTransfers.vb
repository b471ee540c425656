' Runs the menu commands that move apartment, code, logo and prox data between the form and a
' panel over VXSerialPort. Each handler disables the buttons, refreshes the data list and view,
' and reads the master code, firmware and panel type from the MasterCode dialog. It wakes
' 4212/4312 panels through Wake4212, fixes the baud rate and sends a one-letter command through
' CheckMasterCode. Uploads then hand off to an upload routine that reports SendCRCok. Downloads
' read fixed 16-byte blocks and pass each block with its index to a per-model decoder. MasterCode,
' firmwareVersion, PanelType, fVXSerial.InfoStatus, the progress bar and the baud menu checks are
' form state shared by every handler.
Option Explicit On
Imports HIDLibrary
Imports System.Threading
Imports System.IO.Ports
Imports System.Globalization
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the code data to the panel with command "c". The exits after a wake, master code or
    ''' CRC failure re-enable the buttons but leave the progress bar and status text as they were.
    ''' </summary>
    Private Sub mnuUploadCode_Click(sender As System.Object, e As System.EventArgs) Handles mnuUploadCode.Click

        ' The dialog opens filled with the current master code, firmware index and panel type, so
        ' closing it unchanged keeps the previous settings.
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False
        Dim commandbyte As String = ""
        Dim MasterCodeFailed, SendCRCok As Boolean
        Dim sendDataOut As New List(Of Byte)

        DisableButtons()

        updatedatList()
        UpdateView()
        f.ShowDialog()
        ' The dialog's fields are read after ShowDialog returns and before Dispose, because they
        ' can't be read once the form is disposed.
        Dim NewMasterCode As String = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex
        ' An empty code cancels only while the code box is enabled. When the dialog has disabled
        ' it, an empty code is accepted and stored in MasterCode.
        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()
        Me.MasterCode = NewMasterCode
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        ' Only the 4212 and 4312 menu choices go through Wake4212, which reports through USBok
        ' whether the panel answered. Other models go straight to the serial command.
        If mnu4212.Checked Or mnu4312.Checked Then
            Wake4212(USBok)
            If Not USBok Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()

                Exit Sub
            End If
        End If

        ' The command letter tells the panel which transfer follows, and CheckMasterCode sends it
        ' after the master code check.
        commandbyte = "c"
        fVXSerial.SetSerialPort("LocalReceive")

        ' CheckMasterCode returns True when the check failed, so True means stop here.
        MasterCodeFailed = CheckMasterCode(commandbyte)

        If MasterCodeFailed = True Then
            EnableButtons()
            Exit Sub
        End If

        ' serialTimer is stopped before the upload starts, and a 100 ms pause follows before data
        ' is sent.
        serialTimer.Enabled = False
        Thread.Sleep(100)
        ' configPageCB starts at zero and is handed to the upload routine. Nothing in this handler
        ' reads it afterwards.
        Dim configPageCB As Integer

        ToolStripProgressBar1.Maximum = 100
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("UploadingCodes", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        ' Upload4212Code reports the outcome in SendCRCok, and the handler reads that flag to
        ' choose between the early exit and the cleanup below.
        Upload4212Code(SendCRCok, sendDataOut, configPageCB)

        If SendCRCok = False Then
            EnableButtons()
            Exit Sub
        End If


        ' These resets run only when the upload succeeded.
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Works like the code upload, but it sends command "l" and transfers the graphic with
    ''' UploadGraphic.
    ''' </summary>
    Private Sub mnuUploadLogo_Click(sender As System.Object, e As System.EventArgs) Handles mnuUploadLogo.Click
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False
        Dim commandbyte As String = ""
        Dim MasterCodeFailed, SendCRCok As Boolean
        Dim sendDataOut As New List(Of Byte)

        DisableButtons()

        updatedatList()
        UpdateView()
        f.ShowDialog()
        Dim NewMasterCode As String = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex
        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()
        Me.MasterCode = NewMasterCode
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        If mnu4212.Checked Or mnu4312.Checked Then
            Wake4212(USBok)
            If Not USBok Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()

                Exit Sub
            End If
        End If

        commandbyte = "l"
        fVXSerial.SetSerialPort("LocalReceive")

        MasterCodeFailed = CheckMasterCode(commandbyte)

        If MasterCodeFailed = True Then
            EnableButtons()
            Exit Sub
        End If

        serialTimer.Enabled = False
        Thread.Sleep(100)
        Dim configPageCB As Integer

        ToolStripProgressBar1.Maximum = 100
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("UploadingLogo", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus

        ' If SendCRCok is False, the buttons are re-enabled and the status and progress bar are
        ' left showing their upload state.
        UploadGraphic(SendCRCok, sendDataOut, configPageCB)
        If SendCRCok = False Then
            EnableButtons()
            Exit Sub
        End If


        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Uploads apartment data with command "t". Unlike the code and logo uploads, it has no 100 ms
    ''' pause after the timer is stopped.
    ''' </summary>
    Private Sub mnuUploadApartments_Click(sender As System.Object, e As System.EventArgs) Handles mnuUploadApartments.Click
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False
        Dim commandbyte As String = ""
        Dim SendCRCok As Boolean = False
        Dim MasterCodeFailed As Boolean
        Dim sendDataOut As New List(Of Byte)

        ' The apartment selection is fixed at "ALL" for this menu command and goes unchanged to
        ' whichever upload routine runs.
        Dim apts As String = "ALL"

        DisableButtons()

        updatedatList()

        UpdateView()
        f.ShowDialog()
        Dim NewMasterCode As String = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex

        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()
        Me.MasterCode = NewMasterCode
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        If mnu4212.Checked Or mnu4312.Checked Then
            Wake4212(USBok)
            If Not USBok Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()

                Exit Sub
            End If
        End If

        commandbyte = "t"
        fVXSerial.SetSerialPort("LocalReceive")

        MasterCodeFailed = CheckMasterCode(commandbyte)

        If MasterCodeFailed = True Then
            EnableButtons()
            Exit Sub
        End If

        serialTimer.Enabled = False

        ToolStripProgressBar1.Maximum = 100
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("UploadingApt", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus

        Dim configPageCB As Integer
        ' Only the 4212 menu choice uses the 4212 routine. Every other model, 4312 included, gets
        ' the 4312 routine.
        If mnu4212.Checked Then

            Upload4212Apartments(SendCRCok, sendDataOut, configPageCB, apts)
        Else
            Upload4312Apartments(SendCRCok, sendDataOut, configPageCB, apts)
        End If

        If SendCRCok = False Then
            EnableButtons()
            Exit Sub
        End If
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Reads the whole panel by calling the download routine of the model whose menu item is
    ''' checked. With no model checked, it falls back to the 2200 routines, which are chosen by
    ''' firmware and panel type.
    ''' </summary>
    Private Sub DownloadAllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles mnuDownloadAll.Click
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBOk As Boolean = False
        Dim NewMasterCode As String

        DisableButtons()

        updatedatList()

        UpdateView()

        ' The debug box is emptied only when debugging is on, so each full download starts a fresh
        ' log.
        If Debug_EN Then TBDebug.Text = ""

        ' The 2216 and 2216R1 models skip the dialog and keep the stored master code, firmware and
        ' panel type.
        If mnu2216.Checked = False And mnu2216R1.Checked = False Then

            f.ShowDialog()
            NewMasterCode = Trim(f.TBMasterCode.Text)
            firmwareVersion = f.CBFireware.SelectedIndex
            PanelType = f.CBType.SelectedIndex

            If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
                f.Dispose()
                EnableButtons()
                Exit Sub
            End If
            f.Dispose()

            Me.MasterCode = NewMasterCode

        End If
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        If mnu4212.Checked Or mnu4312.Checked Then
            ' If the wake fails, the handler shows the download error text and returns before any
            ' baud change.
            Wake4212(USBOk)
            If USBOk = False Then
                MsgBox(RM.GetString("DownloadErrorQ", culture))
                EnableButtons()

                Exit Sub
            End If
        End If

        ' Each branch sets the baud menu checks to match the rate it puts on the port, so the menu
        ' keeps showing the live rate. The 4212 and 4312 share Download2200_4212 at 19200.
        If mnu4212.Checked Then
            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = False
            ToolStripMenuItem19200.Checked = True
            VXSerialPort.BaudRate = 19200
            Download2200_4212()
        ElseIf mnu4312.Checked Then
            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = False
            ToolStripMenuItem19200.Checked = True
            VXSerialPort.BaudRate = 19200
            Download2200_4212()

        ElseIf mnuUIM138.Checked Then
            ToolStripMenuItem19200.Checked = False
            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = True
            VXSerialPort.BaudRate = 9600
            DownloadUIM138()
        ElseIf mnu4283.Checked Then
            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = False
            ToolStripMenuItem19200.Checked = True
            VXSerialPort.BaudRate = 19200

            ' The 4283 is read in two passes. The main data comes first, then a status prompt and
            ' a 3 second wait, and then the prox data.
            Download4283()
            fVXSerial.InfoStatus = RM.GetString("ReadyToDownloadProx", culture)
            UpdateView()
            System.Threading.Thread.Sleep(3000)
            Download4283Prox()
        ElseIf mnu4384.Checked Then
            ' The 4384 branch leaves the baud rate as it is and waits 8 seconds between the main
            ' and prox passes.
            Download4384()
            fVXSerial.InfoStatus = RM.GetString("ReadyToDownloadProx", culture)
            UpdateView()
            Thread.Sleep(8000)
            Download4384Prox()
        ElseIf mnuCST2310.Checked Then
            DownloadCST2310()
        ElseIf mnuCST2210.Checked Then
            DownloadCST2210()
        ElseIf mnu2216.Checked Then

            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = False
            ToolStripMenuItem19200.Checked = True
            VXSerialPort.BaudRate = 19200

            Download2216()

        ElseIf mnu2216R1.Checked Then

            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = False
            ToolStripMenuItem19200.Checked = True
            VXSerialPort.BaudRate = 19200

            Download2216R1()

        Else

            ' Panels matching no menu item use 2400 baud and 256 blocks for the firmware the
            ' upload sends them to (panel 4.9 and lower, concierge 6.9 and lower), otherwise 19200.
            If firmwareVersion = 2 Or (PanelType = 1 And firmwareVersion = 1) Then
                ' For example, firmwareVersion 2 with any panel type, or PanelType 1 with
                ' firmwareVersion 1, gives 2400 baud and Download2200_254User. PanelType 0 with
                ' firmwareVersion 1 gives 19200 and Download2200.
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = False
                ToolStripMenuItem2400.Checked = True
                VXSerialPort.BaudRate = 2400
                Download2200_254User()
            Else
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem19200.Checked = True
                VXSerialPort.BaudRate = 19200
                Download2200()
            End If

        End If


        ' This runs after whichever branch ran, without checking whether that download finished,
        ' and UpdateSystem then refreshes the form from the data read.
        EnableButtons()
        UpdateSystem()

    End Sub

    ''' <summary>
    ''' Reads the internal prox data of a 4283 after the user confirms the overwrite. It always runs
    ''' at 19200 and calls no Wake4212.
    ''' </summary>
    Private Sub DownloadInternalProxToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DownloadInternalProxToolStripMenuItem.Click
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False
        ' The question is asked before the buttons are disabled, so answering No returns without
        ' touching form state.
        Dim msgboxresponse As Integer = MsgBox(RM.GetString("ProxOverwrite", culture), MsgBoxStyle.YesNo)
        Dim NewMasterCode As String

        If msgboxresponse = MsgBoxResult.No Then
            Exit Sub
        End If


        DisableButtons()

        updatedatList()

        UpdateView()


        f.ShowDialog()
        NewMasterCode = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex

        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()

        Me.MasterCode = NewMasterCode


        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        ' The baud rate is forced to 19200 whatever model is checked, because this path serves the
        ' 4283 internal prox only.
        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200

        Download4283Prox_Internal()

        EnableButtons()
        UpdateSystem()

    End Sub

    ''' <summary>
    ''' Downloads the apartment table with command "R" as blocks 0 to 2047 of 16 bytes each, 32768
    ''' bytes in all.
    ''' </summary>
    Private Sub mnuDownloadApartments_Click(sender As System.Object, e As System.EventArgs) Handles mnuDownloadApartments.Click
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False
        Dim commandbyte As String = ""

        Dim MasterCodeFailed As Boolean
        Dim dataOK As Boolean

        Dim dataIn As New List(Of Byte)

        Dim x, y As Integer
        Dim SendCRCok As Boolean = False


        DisableButtons()
        updatedatList()
        UpdateView()

        f.ShowDialog()
        Dim NewMasterCode As String = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex

        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()
        Me.MasterCode = NewMasterCode
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        ' This handler calls Wake4212 whatever model is checked.
        Wake4212(USBok)
        If USBok = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()

            Exit Sub
        End If

        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200

        commandbyte = "R"
        fVXSerial.SetSerialPort("LocalReceive")

        MasterCodeFailed = CheckMasterCode(commandbyte)
        If MasterCodeFailed = True Then
            EnableButtons()
            Exit Sub
        End If

        serialTimer.Enabled = False
        ToolStripProgressBar1.Value = 0
        ' The maximum of 2048 matches the loop, which adds one progress step per block.
        ToolStripProgressBar1.Maximum = 2048
        fVXSerial.InfoStatus = RM.GetString("Downloading", culture)
        UpdateView()

        dataIn.Clear()

        For x = 0 To 2047
            ' The wait ends once 16 bytes are buffered or SerialTimeout is no longer positive.
            ' serialTimer runs only during this wait, and DoEvents keeps the form handling
            ' messages meanwhile.
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 16
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False

            ' A short block ends the download. The error message appears only for blocks below
            ' 2007, so a stall within the last 41 blocks (2007 to 2047) ends quietly. Both cases
            ' return without UpdateSystem.
            If VXSerialPort.BytesToRead < 16 Then
                If x < 2007 Then
                    MsgBox(RM.GetString("DownloadError", culture))
                End If
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                EnableButtons()

                Exit Sub
            End If
            ' The percentage divides the block index by 20.47. Block 1023 gives 1023 / 20.47 ≈
            ' 49.98, shown as " 50%", and block 2047 shows " 100%".
            ToolStripStatusLabel1.Text = " " & ((x) / (2047 / 100)).ToString("F0", CultureInfo.InvariantCulture) & "%"

            ' Exactly 16 bytes are appended per block. This loop never clears dataIn, so whatever
            ' the decoder leaves in the list is still there when the next block arrives.
            For y = 0 To 15
                dataIn.Add(CByte(VXSerialPort.ReadByte))
            Next

            ' Only the first 100 blocks are logged, and the log prints items 0 to 15 of dataIn,
            ' which are the current block only when the list was empty before it.
            If Debug_EN = True And x < 100 Then
                TBDebug.Text = TBDebug.Text & System.DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & dataIn.Item(0).ToString & " "
                For y = 1 To 15
                    TBDebug.Text = TBDebug.Text & dataIn.Item(y).ToString & " "
                Next
                TBDebug.Text = TBDebug.Text & vbNewLine
            End If

            Select Case x
                Case 0 To 2047
                    If mnu4212.Checked Then
                        ' The block index x tells the decoder where in the apartment table the 16
                        ' bytes belong.
                        Download4212Apartments(x, dataIn)
                    Else

                        Download4312Apartments(x, dataIn)
                    End If
                Case Else
                    dataIn.Clear()

            End Select

            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1

        Next

        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
        UpdateSystem()
    End Sub

    ''' <summary>
    ''' Downloads only the codes. After the wake, the transfer is left to DownloadCodes, and the
    ''' handler does the cleanup and UpdateSystem whether or not the transfer finished.
    ''' </summary>
    Private Sub mnuDownloadCodes_Click(sender As System.Object, e As System.EventArgs) Handles mnuDownloadCodes.Click

        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False

        DisableButtons()
        updatedatList()
        UpdateView()

        f.ShowDialog()
        Dim NewMasterCode As String = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex

        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()
        Me.MasterCode = NewMasterCode
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        Wake4212(USBok)
        If USBok = False Then
            MsgBox(RM.GetString("DownloadErrorQ", culture))
            EnableButtons()

            Exit Sub

        End If

        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200
        DownloadCodes()

        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
        UpdateSystem()
    End Sub

    ''' <summary>
    ''' Reads the codes with command "d" as blocks 2048 to 2922, which carries on the block
    ''' numbering from the apartment download. A failed master code check returns quietly and leaves
    ''' the UI reset to the caller.
    ''' </summary>
    Private Sub DownloadCodes()
        Dim commandbyte As String = ""
        Dim MasterCodeFailed As Boolean
        Dim dataIn As New List(Of Byte)
        ' The buffer has elements 0 to 14000. That is one more than the 875 blocks × 16 bytes =
        ' 14000 bytes this range can deliver, and Download4212Codes gets the same buffer for every
        ' block.
        Dim dataOut(14000) As Byte


        commandbyte = "d"
        fVXSerial.SetSerialPort("LocalReceive")
        MasterCodeFailed = CheckMasterCode(commandbyte)
        If MasterCodeFailed = True Then
            Exit Sub
        End If

        serialTimer.Enabled = False
        ToolStripProgressBar1.Value = 0
        ' 875 is the number of blocks from 2048 to 2922 inclusive, so the bar fills on the last
        ' block.
        ToolStripProgressBar1.Maximum = 875
        fVXSerial.InfoStatus = RM.GetString("DownloadingCodes", culture)
        UpdateView()

        dataIn.Clear()
        For x = 2048 To 2922
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 16
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False

            ' A short block shows the error, resets the status, re-enables the buttons and leaves
            ' the loop. The caller then runs the same resets again.
            If VXSerialPort.BytesToRead < 16 Then

                MsgBox(RM.GetString("DownloadError", culture))

                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                EnableButtons()
                Exit For

            End If
            ' The progress divides the offset from block 2048 by 8.74. Block 2485 gives 437 / 8.74
            ' = 50 and shows " 50%", and block 2922 gives 874 / 8.74 = 100.
            ToolStripStatusLabel1.Text = " " & ((x - 2048) / 8.74).ToString("F0", CultureInfo.InvariantCulture) & "%"
            For y = 0 To 15
                dataIn.Add(CByte(VXSerialPort.ReadByte))
            Next

            If Debug_EN = True And x < 100 Then
                TBDebug.Text = TBDebug.Text & System.DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & dataIn.Item(0).ToString & " "
                For y = 1 To 15
                    TBDebug.Text = TBDebug.Text & dataIn.Item(y).ToString & " "
                Next
                TBDebug.Text = TBDebug.Text & vbNewLine
            End If
            Select Case x
                Case 2048 To 2922
                    ' Each block index is passed to the decoder along with the shared list and
                    ' buffer, so the decoder can place the 16 bytes by index.
                    Download4212Codes(x, dataIn, dataOut)
            End Select
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next


    End Sub


    ''' <summary>
    ''' Downloads only the prox data with the same wake, baud and cleanup steps as the code
    ''' download, and hands the transfer to DownloadProx.
    ''' </summary>
    Private Sub mnuDownloadProx_Click(sender As System.Object, e As System.EventArgs) Handles mnuDownloadProx.Click
        Dim f As New MasterCode(RM, culture, MasterCode, firmwareVersion, PanelType)
        Dim USBok As Boolean = False

        DisableButtons()
        updatedatList()
        UpdateView()
        f.ShowDialog()
        Dim NewMasterCode As String = Trim(f.TBMasterCode.Text)
        firmwareVersion = f.CBFireware.SelectedIndex
        PanelType = f.CBType.SelectedIndex

        If Trim(NewMasterCode) = "" And f.TBMasterCode.Enabled = True Then
            f.Dispose()
            EnableButtons()
            Exit Sub
        End If
        f.Dispose()
        Me.MasterCode = NewMasterCode
        Me.Refresh()

        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor

        Wake4212(USBok)
        If USBok = False Then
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
        UpdateSystem()
    End Sub

    ''' <summary>
    ''' Reads the prox data with command "q" as blocks 2923 to 3972, which follow straight after the
    ''' codes' 2048 to 2922 range.
    ''' </summary>
    Private Sub DownloadProx()
        Dim commandbyte As String = ""
        Dim MasterCodeFailed As Boolean

        Dim dataIn As New List(Of Byte)
        ' The buffer has elements 0 to 16800, one more than the 1050 blocks × 16 bytes = 16800
        ' bytes this range can deliver.
        Dim dataOut(16800) As Byte


        commandbyte = "q"
        fVXSerial.SetSerialPort("LocalReceive")
        MasterCodeFailed = CheckMasterCode(commandbyte)
        If MasterCodeFailed = True Then
            Exit Sub
        End If

        serialTimer.Enabled = False
        ToolStripProgressBar1.Value = 0
        ' 1050 is the count of blocks from 2923 to 3972 inclusive, one progress step each.
        ToolStripProgressBar1.Maximum = 1050
        fVXSerial.InfoStatus = RM.GetString("DownloadingProx", culture)
        UpdateView()

        dataIn.Clear()
        For x = 2923 To 3972
            fVXSerial.SerialTimeout = 20
            serialTimer.Enabled = True
            Do While fVXSerial.SerialTimeout > 0 And VXSerialPort.BytesToRead < 16
                My.Application.DoEvents()
            Loop
            serialTimer.Enabled = False

            ' On a short block, the loop resets the status, re-enables the buttons and stops. The
            ' blocks read so far stay with whatever Download4212Prox has already stored.
            If VXSerialPort.BytesToRead < 16 Then
                MsgBox(RM.GetString("DownloadError", culture))
                ToolStripProgressBar1.Value = 0
                fVXSerial.InfoStatus = ""
                ToolStripStatusLabel1.Text = ""
                UpdateView()
                EnableButtons()
                Exit For
            End If
            ' The offset from block 2923 is divided by 10.49. Block 3972 gives 1049 / 10.49 = 100,
            ' and block 3448 gives 525 / 10.49 ≈ 50.05, shown as " 50%".
            ToolStripStatusLabel1.Text = " " & ((x - 2923) / 10.49).ToString("F0", CultureInfo.InvariantCulture) & "%"

            For y = 0 To 15
                dataIn.Add(CByte(VXSerialPort.ReadByte))
            Next

            If Debug_EN = True And x < 100 Then
                TBDebug.Text = TBDebug.Text & System.DateTime.Now.ToString("hh:mm:ss fff") & " <<< " & dataIn.Item(0).ToString & " "
                For y = 1 To 15
                    TBDebug.Text = TBDebug.Text & dataIn.Item(y).ToString & " "
                Next
                TBDebug.Text = TBDebug.Text & vbNewLine
            End If
            Select Case x
                Case 2923 To 3972
                    ' Download4212Prox gets the absolute block index, the shared list and the
                    ' buffer for each block, as in the codes download.
                    Download4212Prox(x, dataIn, dataOut)
            End Select
            ToolStripProgressBar1.Value = ToolStripProgressBar1.Value + 1
        Next

    End Sub

End Class
