Imports System.IO.Ports
Imports HidLibrary

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-enables menus and tab-page controls, then disables the few that depend on other
    ''' selections. Because mainForm_Load hides the form before calling this, that call returns at
    ''' once.
    ''' </summary>
    Private Sub EnableButtons()

        If Me.Visible = False Then Exit Sub

        ' Declared as Object so one variable can take any control type; Enabled is then set
        ' through late binding.
        Dim tpage As Object

        FileToolStripMenuItem.Enabled = True

        'File Menu
        If fVXSerial.OnlineStatus Then
            DownloadToolStripMenuItem.Enabled = True
            UploadToolStripMenuItem.Enabled = True
        End If

        ' Sort is left as it was when SystemType is "4212".
        If SystemType <> "4212" Then SortToolStripMenuItem.Enabled = True
        AboutToolStripMenuItem.Enabled = True
        LanguageToolStripMenuItem.Enabled = True
        BaudToolStripMenuItem.Enabled = True
        If TabControl1.SelectedIndex = 1 Then
            mnuAutoFillName.Enabled = True
        Else
            mnuAutoFillName.Enabled = False
        End If

        aptVScrollBar.Enabled = True

        VScrollBarCode.Enabled = True
        VScrollBarProx.Enabled = True

        mnuComms.Enabled = True
        mnuSystem.Enabled = True

        ' Each tab page has its own Try, so an error on one page skips only that page's remaining
        ' controls.
        Try
            For Each tpage In TabControl1.TabPages(0).Controls
                If TypeOf tpage Is Button Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is ComboBox Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is TextBox Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is CheckBox Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is DateTimePicker Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is NumericUpDown Then
                    tpage.Enabled = True
                End If
            Next
        Catch ex As Exception
        End Try

        Try
            For Each tpage In TabControl1.TabPages(1).Controls
                If TypeOf tpage Is Button Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is ComboBox Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is TextBox Then
                    tpage.Enabled = True
                End If
            Next
        Catch ex As Exception
        End Try


        ' Text boxes whose names start with "TBID" keep their current state.
        Try
            For Each tpage In TabControl1.TabPages(2).Controls
                If TypeOf tpage Is TextBox Then
                    If Mid(tpage.Name, 1, 4) <> "TBID" Then
                        tpage.Enabled = True
                    End If
                End If
                If TypeOf tpage Is Button Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is CheckBox Then
                    tpage.Enabled = True
                End If
            Next
        Catch ex As Exception
        End Try

        ' Text boxes whose names start with "TBCodeMem" keep their current state.
        Try
            For Each tpage In TabControl1.TabPages(3).Controls
                If TypeOf tpage Is TextBox Then
                    If Mid(tpage.name, 1, 9) <> "TBCodeMem" Then
                        tpage.Enabled = True
                    End If
                End If
                If TypeOf tpage Is CheckBox Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is ComboBox Then
                    tpage.Enabled = True
                End If
            Next
        Catch ex As Exception
        End Try

        ' On this page "TBProxID" boxes are skipped. "TBProxAccessCode" boxes are enabled only
        ' when CBSecurityLevel index is 1, and other text boxes are always enabled.
        Try
            For Each tpage In TabControl1.TabPages(4).Controls
                If TypeOf tpage Is TextBox Then
                    If Mid(tpage.name, 1, 8) <> "TBProxID" Then
                        If Mid(tpage.name, 1, 16) = "TBProxAccessCode" Then
                            If CBSecurityLevel.SelectedIndex = 1 Then
                                tpage.Enabled = True
                            End If
                        Else
                            tpage.Enabled = True
                        End If
                    End If
                End If
                If TypeOf tpage Is CheckBox Then
                    tpage.Enabled = True
                End If
                If TypeOf tpage Is ComboBox Then
                    tpage.Enabled = True
                End If
            Next
        Catch ex As Exception
        End Try


        ' These two run after the loops so they override any enabling done above: ring time needs
        ' series index 1, and CBMode is off when security level index is 1.
        If CBSeries.SelectedIndex <> 1 Then CBRingTime.Enabled = False

        If CBSecurityLevel.SelectedIndex = 1 Then CBMode.Enabled = False

        Me.Cursor = Cursors.Default

        FormBorderStyle = FormBorderStyle.Sizable
        UpdateSystem()
        UpdateView()


    End Sub


    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' mainForm_FormClosing makes the save check, so Exit asks once, as the close box does.
        Me.Close()


    End Sub

    ''' <summary>
    ''' Yes saves and closes, No clears the flag and closes, and Cancel leaves the form open with
    ''' nothing changed.
    ''' </summary>
    Private Sub SaveBeforeClosingCheck()
        updatedatList()
        UpdateView()

        If fVXDatFiles.FlagSaveRequired Then
            Select Case System.Windows.Forms.MessageBox.Show(RM.GetString("FileNotSaved", culture), RM.GetString("FenmenexVX2x02", culture), System.Windows.Forms.MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    SaveProcess()
                    Me.Close()
                Case DialogResult.No
                    fVXDatFiles.FlagSaveRequired = False
                    Me.Close()
                Case DialogResult.Cancel

            End Select
        Else
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' With no file name yet, the Save As dialog is used. On a failed CreateFile the flag stays
    ''' set, and mainForm_FormClosing reads that to cancel the close.
    ''' </summary>
    Private Sub SaveProcess()
        If fVXDatFiles.DataFileName = "" Then
            SaveAsProcess()
        Else
            If fVXDatFiles.CreateFile() Then
                fVXSerial.InfoStatus = fVXDatFiles.DataFileName & " " & RM.GetString("SaveOK", culture)
                fVXDatFiles.FlagSaveRequired = False
            Else
                fVXSerial.InfoStatus = RM.GetString("NoSave", culture)
            End If
        End If
        UpdateView()
    End Sub
    ''' <summary>
    ''' The old file name is kept so it can be restored when CreateFile fails; then a later Save
    ''' still targets the last good file. Cancelling the dialog changes nothing.
    ''' </summary>
    Private Sub SaveAsProcess()

        Dim PrevFileName As String = fVXDatFiles.DataFileName
        If datSaveFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fVXDatFiles.DataFileName = datSaveFileDialog.FileName


            If fVXDatFiles.CreateFile() Then
                fVXSerial.InfoStatus = fVXDatFiles.DataFileName & " " & RM.GetString("SaveOK", culture)
                ' The recent list is only updated after a successful write.
                UpdateRecentList(fVXDatFiles.DataFileName)
                fVXDatFiles.FlagSaveRequired = False
            Else
                fVXSerial.InfoStatus = RM.GetString("NoSave", culture)
                fVXDatFiles.DataFileName = PrevFileName
            End If
        End If

        UpdateView()
    End Sub

    ''' <summary>
    ''' Moves LatestOpen to the front of the five-name list or inserts it there, writes the list and
    ''' the checked system type back to fVXSettings, and saves that file. Passing "" only refreshes
    ''' the menu from the stored names.
    ''' </summary>
    Private Sub UpdateRecentList(ByVal LatestOpen As String)
        Dim temp(4) As String
        Dim ii As Integer
        Dim flag As Boolean = False
        Dim fileCreated As Boolean


        For ii = 0 To 4
            ' Values are trimmed because blank slots are stored as 20 spaces; trimming makes them
            ' "" for the checks below.
            temp(ii) = Trim(fVXSettings(ii + 10))
        Next


        'recently opened was in the list 
        If LatestOpen <> "" Then
            If temp(4) = LatestOpen Then
                temp(4) = temp(3)
                temp(3) = temp(2)
                temp(2) = temp(1)
                temp(1) = temp(0)
                temp(0) = LatestOpen
                flag = True
            End If
            If temp(3) = LatestOpen Then
                temp(3) = temp(2)
                temp(2) = temp(1)
                temp(1) = temp(0)
                temp(0) = LatestOpen
                flag = True
            End If
            If temp(2) = LatestOpen Then
                temp(2) = temp(1)
                temp(1) = temp(0)
                temp(0) = LatestOpen
                flag = True
            End If
            If temp(1) = LatestOpen Then
                temp(1) = temp(0)
                temp(0) = LatestOpen
                flag = True
            End If
            If temp(0) = LatestOpen Then
                flag = True
            End If
        End If

        'add most recently opened to top of list
        If LatestOpen <> "" And flag = False Then
            temp(4) = temp(3)
            temp(3) = temp(2)
            temp(2) = temp(1)
            temp(1) = temp(0)
            temp(0) = LatestOpen
        End If

        ' Empty slots are written as 20 spaces, not "", so each settings line keeps some width.
        For ii = 0 To 4
            If Trim(temp(ii)) = "" Then
                fVXSettings.UpdateListLine(Space(20), ii + 10)
            Else
                fVXSettings.UpdateListLine(temp(ii), ii + 10)
            End If
        Next


        'update Recently openmenu
        'Recently open list has changed, reorder and update top 5 in list
        If temp(4) = "" Then
            mnuOR5.Visible = False
        Else
            mnuOR5.Visible = True
            mnuOR5.Text = temp(4)
        End If
        If temp(3) = "" Then
            mnuOR4.Visible = False
        Else
            mnuOR4.Visible = True
            mnuOR4.Text = temp(3)
        End If
        If temp(2) = "" Then
            mnuOR3.Visible = False
        Else
            mnuOR3.Visible = True
            mnuOR3.Text = temp(2)
        End If
        If temp(1) = "" Then
            mnuOR2.Visible = False
        Else
            mnuOR2.Visible = True
            mnuOR2.Text = temp(1)
        End If
        If temp(0) = "" Then
            mnuOR1.Visible = False
        Else
            mnuOR1.Visible = True
            mnuOR1.Text = temp(0)
        End If

        If temp(0) = "" Then
            OpenRecentToolStripMenuItem.Enabled = False
        Else
            OpenRecentToolStripMenuItem.Enabled = True
        End If

        'update the system type
        If mnuVX2300.Checked Then
            fVXSettings.UpdateListLine("2300", 20)
        ElseIf mnuUIM138.Checked Then
            fVXSettings.UpdateListLine("UIM-138", 20)
        ElseIf mnu4212.Checked Then
            fVXSettings.UpdateListLine("4212", 20)
        ElseIf mnu4312.Checked Then
            fVXSettings.UpdateListLine("4312", 20)
        ElseIf mnu4283.Checked Then
            fVXSettings.UpdateListLine("4283", 20)
        ElseIf mnu4384.Checked Then
            fVXSettings.UpdateListLine("4384", 20)
        ElseIf mnuCST2310.Checked Then
            fVXSettings.UpdateListLine("CST2310", 20)
        ElseIf mnuCST2210.Checked Then
            If ToolStripMenuItemCST2210998.Checked Then
                fVXSettings.UpdateListLine("CST2210_998", 20)
            ElseIf ToolStripMenuItemCST2210500.Checked Then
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

        ' The settings file is rewritten on every call, including the call from Load with "".
        fileCreated = fVXSettings.CreateFile()
    End Sub

    ''' <summary>
    ''' When softwareUpdateEnd is set the form closes with no prompt. Otherwise the data is gathered
    ''' the same way Save does it before the flag is read.
    ''' </summary>
    Private Sub mainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'user closed the form
        If softwareUpdateEnd = False Then

            updatedatList()
            UpdateView()
            If fVXDatFiles.FlagSaveRequired Then
                Select Case System.Windows.Forms.MessageBox.Show(RM.GetString("FileNotSaved", culture), RM.GetString("FenmenexVX2x02", culture), System.Windows.Forms.MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        SaveProcess()
                        If fVXDatFiles.FlagSaveRequired Then e.Cancel = True
                    Case DialogResult.No

                    Case DialogResult.Cancel
                        ' Cancel stops the close, as does a Yes whose save did not complete.
                        e.Cancel = True
                End Select
            End If
        End If
    End Sub
    ''' <summary>
    ''' The steps run in order: culture first so every RM string below is localised, then default
    ''' data, the splash screen, the update check, and device detection. The form is hidden while
    ''' this runs.
    ''' </summary>
    Private Sub mainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim i As Integer

        'check the application version
        Dim spTemp As New Splash2202PC
        adjustCulture()
        ' The window opens on the data that File > New makes.
        PopulateListWithDefaults()

        spTemp.Show()
        'refresh to version

        spTemp.Version.Text = String.Format(RM.GetString("Version", culture) & " {0}", My.Application.Info.Version.ToString)
        spTemp.Copyright.Text = My.Application.Info.Copyright
        spTemp.ApplicationTitle.Text = RM.GetString("SplashTitle", culture)
        spTemp.CBBypassDeviceSearch.Text = RM.GetString("BypassDeviceSearch", culture)
        spTemp.Refresh()


        fVXSerial.InfoStatus = RM.GetString("Checkingforupdates", culture) & " " & RM.GetString("PleaseWait", culture)
        ' DoEvents lets the status text paint before checkUpdates blocks the thread.
        My.Application.DoEvents()
        checkUpdates()

        fVXSerial.InfoStatus = RM.GetString("Checkingforconnecteddevices", culture) & " " & RM.GetString("PleaseWait", culture)
        My.Application.DoEvents()

        'initialise stuff
        'Form initialised, make it invisible
        Me.Visible = False
        CBDoorNo.Items.Clear()
        CBDoorNo4212.Items.Clear()
        CBDoorNo4283.Items.Clear()
        ' Door number lists get 1 to 15 and ring time gets 1 to 60, added as strings.
        For i = 1 To 15
            CBDoorNo.Items.Add(i.ToString)
            CBDoorNo4212.Items.Add(i.ToString)
            CBDoorNo4283.Items.Add(i.ToString)
        Next

        CBRingTime.Items.Clear()
        For i = 1 To 60
            CBRingTime.Items.Add(i.ToString)
        Next

        ' Ports are refreshed before detection runs.
        CommRefresh()
        commDetect()

        EnableButtons()
        UpdateView()
        ' "" fills the Open Recent menu from settings without adding a name.
        UpdateRecentList("")

        spTemp.Dispose()

        ' Form initialised, make it visible 
        Me.Visible = True
    End Sub

    ''' <summary>
    ''' Runs once the form is visible; SystemType is cleared before UpdateSystem runs.
    ''' </summary>
    Private Sub mainForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown


        SystemType = ""
        UpdateSystem()
    End Sub

    ''' <summary>
    ''' The previous file name is restored if OpenDatFile fails. checkFileLength, CheckIndex and
    ''' UpdateView run even when the dialog is cancelled or the open fails.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        Dim tempf As Boolean = False
        Dim tempFileName As String
        tempFileName = fVXDatFiles.DataFileName
        If datOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fVXDatFiles.DataFileName = datOpenFileDialog.FileName

            tempf = fVXDatFiles.OpenDatFile()
            checkFileLength()

            If tempf Then
                fVXSerial.InfoStatus = fVXDatFiles.DataFileName & " " & RM.GetString("OpenOK", culture)
                UpdateRecentList(fVXDatFiles.DataFileName)
            Else
                fVXSerial.InfoStatus = RM.GetString("NoOpen", culture)
                fVXDatFiles.DataFileName = tempFileName
            End If
        End If
        CheckIndex()
        UpdateView()
        ' The flag is cleared only when a file was opened successfully.
        If tempf Then fVXDatFiles.FlagSaveRequired = False

    End Sub
    ''' <summary>
    ''' Brings the data list to the layout New produces. A list under 1200 lines is padded with
    ''' 36-space lines up to index 9000, and numbered lines go into two blocks. Blank apartment and
    ''' block lines are then refilled, and an exception ends the pass with the cursor restored.
    ''' </summary>
    Private Sub checkFileLength()
        Dim i As Integer
        'check list length
        'need to check not index greater than length or length less than max
        Try

            i = fVXDatFiles.GetListCount()


            If i < 1200 Then
                Cursor = Cursors.WaitCursor
                ' Adds lines from index i to 9000 inclusive, so the list ends with 9001 lines.
                ' Example: 1000 existing lines gain 8001.
                For ii As Integer = i To 9000
                    fVXDatFiles.AddToListFordatFile(Space(36))
                Next

                For iii As Integer = 1 To 9000 - 6200

                    fVXDatFiles.UpdateListLine(iii.ToString & Space(4 - iii.ToString.Length), iii + 1299)
                Next

                For iii As Integer = 1 To 9000 - 6200
                    fVXDatFiles.UpdateListLine(iii.ToString & Space(4 - iii.ToString.Length), iii + 4999)
                Next
            End If

            ' A blank apartment line gets the line New writes for it: apartment iii is line iii - 1.
            For iii As Integer = 1 To 998
                If Trim(fVXDatFiles(iii - 1)) = "" Then
                    fVXDatFiles.UpdateListLine(iii.ToString & Space(39 - iii.ToString.Length) & "10000000000000000", iii - 1)
                End If
            Next

            For iii As Integer = 1300 To 4100
                If Trim(fVXDatFiles(iii)) = "" Then
                    fVXDatFiles.UpdateListLine((iii - 1299).ToString & Space(4 - (iii - 1299).ToString.Length), iii)
                End If
            Next

            For iii As Integer = 5000 To 7800
                If Trim(fVXDatFiles(iii)) = "" Then
                    fVXDatFiles.UpdateListLine((iii - 4999).ToString & Space(4 - (iii - 4999).ToString.Length), iii)
                End If
            Next

        Catch ex As Exception
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub CheckIndex()
    End Sub

    ''' <summary>
    ''' Gathers form data into the list before saving so the file holds the current edits.
    ''' </summary>
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        updatedatList()
        UpdateView()

        SaveProcess()
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        updatedatList()
        UpdateView()
        SaveAsProcess()

    End Sub
    ''' <summary>
    ''' Needs an already-named file and shows a message otherwise. It saves the current file, builds
    ''' a temporary data file from the ToolStripBlockSave text, and saves that through the Save As
    ''' dialog. It then reopens the original file so editing continues on it.
    ''' </summary>
    Private Sub SaveAsBlock()
        Dim prevfilename = fVXDatFiles.DataFileName
        If Trim(prevfilename) = "" Then
            MessageBox.Show(RM.GetString("PleaseSave", culture))
            Exit Sub
        End If
        updatedatList()
        UpdateView()

        SaveProcess()

        ToolStripBlockSave.Text = ToolStripBlockSave.Text

        CreateTempdatFile(ToolStripBlockSave.Text)
        SaveAsProcess()

        ' prevfilename was read before SaveAsProcess changed DataFileName, so this returns to the
        ' file that was open at the start.
        OpenRecent(prevfilename)
        UpdateView()

    End Sub
End Class
