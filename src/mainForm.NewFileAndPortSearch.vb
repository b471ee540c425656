Imports System.IO
Imports System.IO.Ports
Imports System.Resources
Imports System.Globalization
Imports System.Threading
Imports System.Text

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies every localized status and message string here, always read with culture;
    ''' PopulateListWithDefaults replaces it with a new manager each time it runs.
    ''' </summary>
    Public Property RM As ResourceManager
    Public Property culture As CultureInfo

    ''' <summary>
    ''' The previous file name is kept so that a failed create can put it back; if the dialog is
    ''' cancelled nothing changes except the view refresh.
    ''' </summary>
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripMenuItem.Click

        Dim fileOK As New Boolean
        Dim tstring As String

        tstring = fVXDatFiles.DataFileName

        ' fileOK is reused for the dialog result and then for the CreateFile result, so the
        ' FlagSaveRequired step below only reacts to the create result.
        fileOK = (datSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK)
        If fileOK = True Then
            fVXDatFiles.DataFileName = datSaveFileDialog.FileName 'empty file named from screen
            PopulateListWithDefaults()    'fill list with new defaults
            ' CreateFile must come after PopulateListWithDefaults, because it saves the list that
            ' call has just rebuilt.
            fileOK = fVXDatFiles.CreateFile()    'save to file 
            ' On failure the old DataFileName is restored, so later saves do not target the name
            ' that could not be created.
            If fileOK = True Then fVXSerial.InfoStatus = fVXDatFiles.DataFileName & " " & RM.GetString("CreatedOK", culture) Else fVXSerial.InfoStatus = RM.GetString("NoCreate1", culture) : fVXDatFiles.DataFileName = tstring
        End If
        UpdateView()
        ' This runs only when the new file was created.
        If fileOK = True Then fVXDatFiles.FlagSaveRequired = False    'data is same as whats in file
    End Sub

    ''' <summary>
    ''' Clears the data-file list, then appends every default line in a fixed order. A line's
    ''' position in the list is its position in the file, so adding or removing an append shifts
    ''' everything after it. In all, 7900 lines are appended. Partway through, it also resets the
    ''' CodeUser and ProxUser combo boxes, which does not change the list.
    ''' </summary>
    Private Sub PopulateListWithDefaults()
        Dim getString As String = ""

        RM = New ResourceManager("VX2x02PC.LangRes", Me.[GetType]().Assembly)
        fVXDatFiles.clearListForDatFile()

        'users
        For i As Integer = 1 To 9
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(38) & "10000000000000000")
        Next

        For i As Integer = 10 To 99
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(37) & "10000000000000000")
        Next

        For i As Integer = 100 To 998
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(36) & "10000000000000000")
        Next

        'unused groups
        For i As Integer = 1 To 10
            fVXDatFiles.AddToListFordatFile(Space(36))
        Next

        ' This line holds localized text, so its content depends on the culture in effect when the
        ' defaults are built.
        fVXDatFiles.AddToListFordatFile(RM.GetString("EnterFlat", culture))
        fVXDatFiles.AddToListFordatFile("0")

        ' The entry at this position depends on whether the CST2210 model menu item is checked
        ' when the list is built.
        If mnuCST2210.Checked Then
            fVXDatFiles.AddToListFordatFile("None")
        Else
            'master is always number 1 for all except cst 2210
            fVXDatFiles.AddToListFordatFile("Master")
        End If

        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("Language") '11
        fVXDatFiles.AddToListFordatFile("Combined")
        fVXDatFiles.AddToListFordatFile("111111") 'default to remote time for half hour overtime
        fVXDatFiles.AddToListFordatFile("30")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("") '16 Duplicate
        fVXDatFiles.AddToListFordatFile("Series3000")
        fVXDatFiles.AddToListFordatFile("45") '18 lock delay is always 45 for stand alone
        fVXDatFiles.AddToListFordatFile("Local") '19 lock code is always local for stand alone or Merlin

        fVXDatFiles.AddToListFordatFile("")
        fVXDatFiles.AddToListFordatFile("")
        fVXDatFiles.AddToListFordatFile("")
        fVXDatFiles.AddToListFordatFile("")
        fVXDatFiles.AddToListFordatFile("")

        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("1")

        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("222222")
        fVXDatFiles.AddToListFordatFile("EU")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("1")

        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")

        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")
        fVXDatFiles.AddToListFordatFile("5")

        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("65535")
        fVXDatFiles.AddToListFordatFile("65")
        fVXDatFiles.AddToListFordatFile("65")
        fVXDatFiles.AddToListFordatFile("105")

        fVXDatFiles.AddToListFordatFile("18")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("6")
        fVXDatFiles.AddToListFordatFile("1")
        fVXDatFiles.AddToListFordatFile("0")
        fVXDatFiles.AddToListFordatFile("0")

        fVXDatFiles.AddToListFordatFile("1")  'start section 3 password

        ' 28 blank 36-space lines, so the 64 logo lines start at 1099, where they are read.
        For i As Integer = 1 To 28
            fVXDatFiles.AddToListFordatFile(Space(36))  '199 nouse 3 is also errored out
        Next

        'range between 213(o) and 341(r) has the list of facilities
        getString = ""
        ' Builds one string of 128 "0" characters, which is then used for each of the 64 lines
        ' below.
        For i As Integer = 0 To 127
            'if nothings definedad then add 0 for rights (2 chars each)
            getString = getString & "0"
        Next
        For i As Integer = 0 To 63
            fVXDatFiles.AddToListFordatFile(getString)  '214-277 start section 9 facilities
        Next

        ' 137 blank lines bring the list to 1300 entries before the calendar group lines begin.
        For i As Integer = 1 To 137  'start section 14 screen settings
            fVXDatFiles.AddToListFordatFile(Space(36))  '278-413
        Next

        Dim jtimer As Integer

        ' CodeUser and ProxUser are indexed 0 to 9. Each one is emptied and then given a single
        ' localized "Trade" item.
        For jtimer = 0 To 9

            CodeUser(jtimer).Items.Clear()
            ProxUser(jtimer).Items.Clear()
        Next

        For jtimer = 0 To 9

            CodeUser(jtimer).Items.Add(RM.GetString("Trade", culture))
            ProxUser(jtimer).Items.Add(RM.GetString("Trade", culture))

        Next

        ' Calendar lines are padded to 36 characters whatever the digit count: 1 plus 35 spaces,
        ' 10 plus 34, 100 plus 33 and 1000 plus 32. Numbers 1 to 2800 give 2800 lines.
        For i As Integer = 1 To 9 'start section 15 calendar groups
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(35))  '414-557 one of these lines is unused
        Next

        For i As Integer = 10 To 99
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(34))  'start section 16 calendar dates
        Next

        For i As Integer = 100 To 999
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(33))  '650-899
        Next

        For i As Integer = 1000 To 2800
            fVXDatFiles.AddToListFordatFile(i.ToString() & Space(32))  '900-1885
        Next

        ' 900 blank lines end the calendar block at 5000 entries.
        For i As Integer = 1 To 900
            fVXDatFiles.AddToListFordatFile(Space(36))  '1886-2505 nouse on cal groups
        Next

        ' The run of spaces before the "0" gets one shorter for each extra digit in the number, so
        ' the "0" stays in the same column for 1 to 2800.
        For i As Integer = 1 To 9  'start section special functions
            fVXDatFiles.AddToListFordatFile(i.ToString() & "                      0      ")  '2506-2649 one of these is a reader ignore
        Next

        For i As Integer = 10 To 99
            fVXDatFiles.AddToListFordatFile(i.ToString() & "                     0      ") 'use until 2800
        Next

        For i As Integer = 100 To 999
            fVXDatFiles.AddToListFordatFile(i.ToString() & "                    0      ")
        Next

        For i As Integer = 1000 To 2800
            fVXDatFiles.AddToListFordatFile(i.ToString() & "                   0      ")
        Next

        ' 100 closing blank lines bring the list to 7900 entries.
        For i As Integer = 1 To 100
            fVXDatFiles.AddToListFordatFile(Space(36))
        Next

    End Sub

    ''' <summary>
    ''' Fills the port drop-down from fVXSerial.portsList and selects the first entry. Any exception
    ''' in the Try block shows the no-comm message once, because NoCommMessage is cleared after the
    ''' message is shown. The view and system are refreshed whether or not this succeeds.
    ''' </summary>
    Private Sub CommRefresh()    '143-145

        mnuPortList.Items.Clear()

        Try
            For i As Integer = 0 To fVXSerial.portsList.Count - 1
                mnuPortList.Items.Add(fVXSerial.portsList(i))
            Next
            ' This step also sets the port that commDetect tests next, since commDetect reads
            ' mnuPortList.Text.
            mnuPortList.Text = fVXSerial.portsList(0)
            fVXSerial.InfoStatus = RM.GetString("PortsUpdate", culture)
        Catch ex As Exception
            If NoCommMessage = True Then MessageBox.Show(RM.GetString("NoComm", culture)) : NoCommMessage = False
        Finally
            UpdateView()
            UpdateSystem()
        End Try
    End Sub

    ''' <summary>
    ''' Looks for a connected system and then records the chosen model. It tries the displayed port
    ''' at 19200 first, and if that fails, checks all ports at 19200, 2400, 9600 and 115200, in that
    ''' order.
    ''' </summary>
    Private Sub commDetect()    '32-39

        ' bauds counts the remaining search passes. If every pass fails, it goes from 2 to 1 to 0,
        ' so there are at most two passes, each followed by a 3-second pause. Finding a system
        ' sets it to 0, which ends the loop at once.
        Dim bauds As Integer = 2
        Dim fileOK As Boolean = False

        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem115200.Checked = False
        ToolStripMenuItem19200.Checked = True

        VXSerialPort.BaudRate = Integer.Parse("19200")
        fVXSerial.SetSerialPort("LocalReceive")

        ' The quick check of the selected port is skipped when no port name is shown.
        If mnuPortList.Text <> "" Then
            fVXSerial.checkSelectedPort2x00(mnuPortList.Text)
        End If

        If fVXSerial.OnlineStatus = False Then
            CommRefresh()
        End If

        ' Null bytes are discarded only during the search and are turned back on after the loop.
        VXSerialPort.DiscardNull = True

        ' The loop also ends if bypassSearch is set. The baud menu checks follow each rate being
        ' tried, so the menu shows the rate last used.
        While fVXSerial.OnlineStatus = False And bauds > 0 And bypassSearch = False
            '50-69 looking for the arena
            ToolStripMenuItem2400.Checked = False
            ToolStripMenuItem9600.Checked = False
            ToolStripMenuItem115200.Checked = False
            ToolStripMenuItem19200.Checked = True
            VXSerialPort.BaudRate = Integer.Parse("19200")

            ' Each later rate is tried only while the system is still offline. As soon as one
            ' succeeds, the remaining Else branches keep bauds at 0.
            If fVXSerial.OnlineStatus = False Then
                fVXSerial.CheckPorts()
                If fVXSerial.OnlineStatus = True Then bauds = 0
            End If

            If fVXSerial.OnlineStatus = False Then
                ToolStripMenuItem19200.Checked = False
                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem115200.Checked = False
                ToolStripMenuItem2400.Checked = True
                VXSerialPort.BaudRate = Integer.Parse("2400")
                fVXSerial.CheckPorts()   'maybe VX600
                If fVXSerial.OnlineStatus = True Then
                    ' Only a system found at 2400 sets firmwareVersion and PanelType here; the
                    ' other rates leave them unchanged.
                    firmwareVersion = 2
                    PanelType = 0
                    bauds = 0  'if VX600
                End If
            Else
                bauds = 0
            End If
            If fVXSerial.OnlineStatus = False Then 'maybe Keyscan
                ToolStripMenuItem19200.Checked = False
                ToolStripMenuItem9600.Checked = True
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem115200.Checked = False
                VXSerialPort.BaudRate = Integer.Parse("9600")
                fVXSerial.CheckPorts()
                If fVXSerial.OnlineStatus = True Then bauds = 0
            Else
                bauds = 0
            End If

            If fVXSerial.OnlineStatus = False Then  'maybe Keyscan
                ToolStripMenuItem19200.Checked = False

                ToolStripMenuItem9600.Checked = False
                ToolStripMenuItem2400.Checked = False
                ToolStripMenuItem115200.Checked = True
                VXSerialPort.BaudRate = Integer.Parse("115200")
                fVXSerial.CheckPorts()
                If fVXSerial.OnlineStatus = True Then bauds = 0
            Else
                bauds = 0
            End If

            If bauds > 0 Then
                bauds -= 1
                ' Errors from clearing the buffers are ignored so that the pause and the next pass
                ' still happen.
                Try
                    VXSerialPort.DiscardOutBuffer()
                    VXSerialPort.DiscardInBuffer()
                Catch e As Exception
                End Try
                Thread.Sleep(3000)
            End If

        End While

        VXSerialPort.DiscardNull = False

        ' Restores the receive mode set before the search, whether the search succeeded or failed.
        fVXSerial.SetSerialPort("ResetReceive")
        If fVXSerial.OnlineStatus = True Then fVXSerial.InfoStatus = RM.GetString("SysDetect", culture) Else fVXSerial.InfoStatus = RM.GetString("SysNotFound", culture)
        ' When a system is found, the port on which CheckPorts found it becomes the displayed
        ' port.
        If fVXSerial.OnlineStatus = True Then mnuPortList.Text = VXSerialPort.PortName

        If mnuVX2300.Checked = True Then
            fVXSettings.UpdateListLine("2300", 20) 'because 2x00 defaults to 2200
        ElseIf mnuUIM138.Checked = True Then
            fVXSettings.UpdateListLine("UIM-138", 20) 'because 2x00 defaults to 2200
        ElseIf mnu4212.Checked = True Then
            fVXSettings.UpdateListLine("4212", 20)
        ElseIf mnu4312.Checked = True Then
            fVXSettings.UpdateListLine("4312", 20)
        ElseIf mnu4283.Checked = True Then
            fVXSettings.UpdateListLine("4283", 20)
        ElseIf mnu4384.Checked = True Then
            fVXSettings.UpdateListLine("4384", 20)
        ElseIf mnuCST2310.Checked = True Then
            fVXSettings.UpdateListLine("CST2310", 20)
        ElseIf mnuCST2210.Checked = True Then
            If ToolStripMenuItemCST2210998.Checked = True Then
                fVXSettings.UpdateListLine("CST2210_998", 20)
            ElseIf ToolStripMenuItemCST2210500.Checked = True Then
                fVXSettings.UpdateListLine("CST2210_500", 20)
            Else
                fVXSettings.UpdateListLine("CST2210", 20)
            End If
        ElseIf mnu2216.Checked Then
            fVXSettings.UpdateListLine("2216", 20)
        ElseIf mnu2216R1.Checked Then
            fVXSettings.UpdateListLine("2216R1", 20)
        Else
            fVXSettings.UpdateListLine("2200", 20)
        End If

        UpdateSystem()

        ' The settings file is written whether or not a system was detected.
        fileOK = fVXSettings.CreateFile()
        UpdateView()

    End Sub

    ''' <summary>
    ''' Does nothing while the form is hidden. Otherwise it shows the wait cursor and disables
    ''' menus, scroll bars and chosen control types on tab pages 0 to 4.
    ''' </summary>
    Private Sub DisableButtons()    '1990-1998 not used

        If Me.Visible = False Then Exit Sub

        'crude way to disable everything until user gets to plc slot
        Cursor = Cursors.WaitCursor 'start showing the user the wait screen
        FileToolStripMenuItem.Enabled = False
        DownloadToolStripMenuItem.Enabled = False
        SortToolStripMenuItem.Enabled = False
        AboutToolStripMenuItem.Enabled = False
        UploadToolStripMenuItem.Enabled = False
        SortToolStripMenuItem.Enabled = False
        LanguageToolStripMenuItem.Enabled = False
        BaudToolStripMenuItem.Enabled = False
        mnuAutoFillName.Enabled = False
        aptVScrollBar.Enabled = False
        VScrollBarCode.Enabled = False
        VScrollBarProx.Enabled = False
        mnuComms.Enabled = False
        mnuSystem.Enabled = False

        ' disable command buttons

        '    Top Service tab
        Try
            ' item is an Object, so Enabled and name are resolved at run time. Only controls
            ' placed directly on the tab page are reached, not controls inside containers on it.
            For Each item As Object In TabControl1.TabPages(0).Controls
                If TypeOf item Is Button Then item.Enabled = False
                If TypeOf item Is ComboBox Then item.Enabled = False
                If TypeOf item Is TextBox Then item.Enabled = False
                If TypeOf item Is CheckBox Then item.Enabled = False
                If TypeOf item Is DateTimePicker Then item.Enabled = False
                If TypeOf item Is NumericUpDown Then item.Enabled = False
            Next

        Catch ex As Exception

        End Try
        '    facilities
        Try
            ' Each tab page has its own Try block, so an error on one page stops only that page's
            ' loop.
            For Each item As Object In TabControl1.TabPages(1).Controls
                If TypeOf item Is Button Then item.Enabled = False
                If TypeOf item Is ComboBox Then item.Enabled = False
                If TypeOf item Is TextBox Then item.Enabled = False
            Next
        Catch ex As Exception
        End Try
        '     calendar groups
        Try
            For Each item As Object In TabControl1.TabPages(2).Controls
                If TypeOf item Is TextBox Then
                    ' Text boxes whose names begin with TBID stay enabled; all other text boxes on
                    ' this page are disabled.
                    If Mid(item.name, 1, 4) <> "TBID" Then item.Enabled = False
                End If

                If TypeOf item Is Button Then item.Enabled = False
                If TypeOf item Is CheckBox Then item.Enabled = False
            Next
        Catch ex As Exception

        End Try
        '  Users tab
        Try
            For Each item As Object In TabControl1.TabPages(3).Controls
                If TypeOf item Is TextBox Then
                    ' Text boxes whose names begin with TBCodeMem stay enabled; all other text
                    ' boxes on this page are disabled.
                    If Mid(item.name, 1, 9) <> "TBCodeMem" Then item.Enabled = False
                End If
                If TypeOf item Is CheckBox Then item.Enabled = False
                If TypeOf item Is ComboBox Then item.Enabled = False
            Next
        Catch ex As Exception

        End Try
        ' User Proxy
        Try
            For Each item As Object In TabControl1.TabPages(4).Controls
                If TypeOf item Is TextBox Then
                    ' Text boxes whose names begin with TBProxID stay enabled; all other text
                    ' boxes on this page are disabled.
                    If Mid(item.name, 1, 8) <> "TBProxID" Then item.Enabled = False
                End If
                If TypeOf item Is CheckBox Then item.Enabled = False
                If TypeOf item Is ComboBox Then item.Enabled = False
            Next
        Catch ex As Exception

        End Try

        FormBorderStyle = FormBorderStyle.None    'second time
    End Sub

End Class
