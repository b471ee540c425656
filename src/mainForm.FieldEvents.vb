' Event handlers of the main form that keep its editing controls consistent with each other and
' move edits into the row list fVXDatFiles. The handlers that change rows (floor fill, merging
' from another dat file, bulk enable or disable of the ten visible rows) call updatedatList before
' they work on the list and UpdateView afterwards to redraw the screen. UpdateMode and the type,
' door and calling combo handlers set which of the ten on-screen rows can be edited, based on
' SystemType and the mode and type selections. Keypress filters hold numeric boxes to digits under
' an upper limit, and two menu items switch between the CST2210 variants.
Option Explicit On
Option Strict On

Imports System.Text
Imports System.Globalization
Imports System.IO.MemoryMappedFiles
Imports HidLibrary
Imports System.Drawing.Printing

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Makes this box behave like one choice in a group: ticking it clears the other drawing-tool
    ''' boxes listed here.
    ''' </summary>
    Private Sub CBLogoTextSmall_Click(sender As Object, e As EventArgs) Handles CBLogoTextSmall.Click
        If CBLogoTextSmall.Checked Then
            CBPaint.Checked = False
            CBErase.Checked = False
            CBBox.Checked = False
            CBEBox.Checked = False
            CBLogoText.Checked = False
        Else
            ' A click on an already ticked box unticks it before Click runs, so it is ticked again
            ' here and this tool stays selected.
            CBLogoTextSmall.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the floor number from CBFloorAutoNo into every list line between the From and To
    ''' selections, inclusive, after the user confirms.
    ''' </summary>
    Private Sub StartFloorFillToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StartFloorFillToolStripMenuItem.Click
        Dim doOK As DialogResult, t As Integer
        updatedatList()
        ' Assigning the typed Text back to each combo lets the ComboBox match it to a list item,
        ' so the SelectedIndex checks below also accept text the user typed rather than picked.
        CBFloorAutoFrom.Text = CBFloorAutoFrom.Text
        CBFloorAutoTo.Text = CBFloorAutoTo.Text
        CBFloorAutoNo.Text = CBFloorAutoNo.Text

        ' The fill needs all three selections; any one still at -1 stops it with the error
        ' message.
        If CBFloorAutoFrom.SelectedIndex = -1 Or CBFloorAutoTo.SelectedIndex = -1 Or CBFloorAutoNo.SelectedIndex = -1 Then
            MsgBox(RM.GetString("AutoFloorError", culture))
            Exit Sub
        End If
        ' The fill is refused when the range is reversed.
        If Me.CBFloorAutoFrom.SelectedIndex > Me.CBFloorAutoTo.SelectedIndex Then
            MsgBox(RM.GetString("AutoFloorError", culture))
            Exit Sub
        End If

        ' Answering No leaves the list untouched; only Yes goes on to the fill.
        doOK = MessageBox.Show(RM.GetString("AutoFillCheck", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        Select Case doOK
            Case Windows.Forms.DialogResult.No
                Exit Sub
        End Select
        ' Any exception from changing the cursor is swallowed, so the fill goes ahead even if the
        ' cursor cannot be set.
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ex As Exception

        End Try

        Dim dd = ""
        ' The 0-based selections become 1-based line numbers, and t-1 turns them back into list
        ' indexes. For example, From index 4 and To index 6 give t = 5..7 and update list items 4,
        ' 5 and 6.
        Dim f As Integer = CBFloorAutoFrom.SelectedIndex + 1
        Dim ey = CBFloorAutoTo.SelectedIndex + 1
        t = f
        While t <= ey
            Try
                dd = fVXDatFiles(t - 1)
                ' The Mid statement overwrites three characters starting at character 37 with the
                ' floor text padded to width 3, so "7" becomes "7  ". Floor text longer than three
                ' characters makes Space throw, and a line shorter than 37 characters makes Mid
                ' throw; both cases go to the Catch.
                Mid(dd, 37, 3) = CBFloorAutoNo.Text + Space(3 - CBFloorAutoNo.Text.Length)
                fVXDatFiles.UpdateListLine(dd, t - 1)
                dd = ""
            Catch ex As Exception
                ' If reading or patching a line fails, that line is replaced with this fixed
                ' marker text, and the loop goes on to the next line.
                dd = "                    LINE CORRUPTED  "
                fVXDatFiles.UpdateListLine(dd, t - 1)
                dd = ""
            End Try
            t = t + 1
        End While
        UpdateView()

        ' Clearing the three selections means the next fill needs new choices.
        CBFloorAutoFrom.SelectedIndex = -1
        CBFloorAutoTo.SelectedIndex = -1
        CBFloorAutoNo.SelectedIndex = -1
        Try
            Me.Cursor = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any of the ten name boxes sets ApartmentNameChange; the TabPage2 wheel handler saves and
    ''' restores this flag around its scrolling.
    ''' </summary>
    Private Sub TBName0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBName0.TextChanged, TBName1.TextChanged, TBName2.TextChanged, TBName3.TextChanged, TBName4.TextChanged, TBName5.TextChanged, TBName6.TextChanged, TBName7.TextChanged, TBName8.TextChanged, TBName9.TextChanged
        ApartmentNameChange = True
    End Sub

    Private Sub CBMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBMode.SelectedIndexChanged
        UpdateMode()
    End Sub
    ''' <summary>
    ''' Sets how the ten visible rows and the type combos can be edited. It first resets every
    ''' ProxApt box, then branches on SystemType; for other systems it also branches on CBMode and
    ''' CBProxType.
    ''' </summary>
    Private Sub UpdateMode()
        Dim t As Integer
        t = 0
        While t < 10
            ProxApt(t).BackColor = System.Drawing.Color.Transparent
            ProxApt(t).BorderStyle = BorderStyle.FixedSingle
            t = t + 1
        End While
        ' For 4283, CBProxType4283 index 0 selects the prox layout; any other index disables every
        ' row control.
        If SystemType = "4283" Then
            'UnLocked 
            CBSecurityLevel.Enabled = False
            CBWiegand4283.Enabled = True
            CBFobBytes4283.Enabled = True
            CBProxType4283.Enabled = True
            If CBProxType4283.SelectedIndex = 0 Then ' Prox
                t = 0
                While t < 10
                    CodeUser(t).Enabled = False
                    CodeCode(t).Enabled = False
                    CodeEnable(t).Enabled = False

                    ProxUser(t).Enabled = True
                    ' Only the field set chosen by the radio buttons, card number or the two code
                    ' parts, is enabled; the other set keeps whatever state it had before.
                    If RBEditByCardNo.Checked = True Then
                        ProxCardNo(t).Enabled = True
                    Else
                        ProxCodeL(t).Enabled = True
                        ProxCodeU(t).Enabled = True
                    End If
                    ProxAccessCode(t).Enabled = False
                    ProxApt(t).BackColor = System.Drawing.SystemColors.Control
                    ProxApt(t).BorderStyle = BorderStyle.None

                    ' This overrides the ProxUser enable made above, so in this layout ProxUser
                    ' ends disabled and hidden, and ProxUserText is shown in its place.
                    ProxUser(t).Enabled = False
                    AccessCodeTB(t).Enabled = False

                    ProxUser(t).Visible = False
                    ProxUserText(t).Visible = True
                    t = t + 1
                End While
            Else ' user codes
                t = 0
                While t < 10
                    CodeUser(t).Enabled = False
                    CodeCode(t).Enabled = False
                    CodeEnable(t).Enabled = False

                    ProxUser(t).Enabled = False
                    ProxCodeL(t).Enabled = False
                    ProxCodeU(t).Enabled = False
                    ProxCardNo(t).Enabled = False

                    ProxAccessCode(t).Enabled = False
                    ProxApt(t).Enabled = False
                    AccessCodeTB(t).Enabled = False

                    ProxUser(t).Visible = True
                    ProxUserText(t).Visible = False
                    t = t + 1
                End While
            End If

        ElseIf SystemType = "4384" Then
            CBFobBytes4283.Enabled = True
            t = 0
            While t < 10
                CodeUser(t).Enabled = False
                CodeCode(t).Enabled = False
                CodeEnable(t).Enabled = False

                ProxUser(t).Enabled = True
                If RBEditByCardNo.Checked = True Then
                    ProxCardNo(t).Enabled = True
                Else
                    ProxCodeL(t).Enabled = True
                    ProxCodeU(t).Enabled = True
                End If
                ProxAccessCode(t).Enabled = False
                ProxApt(t).BackColor = System.Drawing.SystemColors.Control
                ProxApt(t).BorderStyle = BorderStyle.None

                ProxUser(t).Enabled = False
                AccessCodeTB(t).Enabled = False

                ProxUser(t).Visible = False
                ProxUserText(t).Visible = True
                t = t + 1
            End While
        Else
            ' The rows are locked when CBMode is at index 0, or for any system other than 4212 and
            ' 4312. Locked rows can edit only AccessCodeTB, and the type and security combos are
            ' disabled.
            If CBMode.SelectedIndex = 0 Or (SystemType <> "4212" And SystemType <> "4312") Then ' Locked
                t = 0
                While t < 10
                    CodeUser(t).Enabled = False
                    CodeCode(t).Enabled = False
                    CodeEnable(t).Enabled = False

                    ProxUser(t).Enabled = False
                    ProxCodeL(t).Enabled = False
                    ProxCodeU(t).Enabled = False
                    ProxCardNo(t).Enabled = False
                    ProxAccessCode(t).Enabled = False

                    AccessCodeTB(t).Enabled = True
                    ProxUser(t).Visible = True
                    ProxUserText(t).Visible = False
                    t = t + 1
                End While
                CBSecurityLevel.Enabled = False
                CBWiegand.Enabled = False
                CBFobBytes.Enabled = False
                CBProxType.Enabled = False
            Else
                CBSecurityLevel.Enabled = True
                CBWiegand.Enabled = True
                CBFobBytes.Enabled = True
                CBProxType.Enabled = True
                'Unlocked
                If CBProxType.SelectedIndex = 0 Then
                    t = 0
                    While t < 10
                        CodeUser(t).Enabled = True
                        CodeCode(t).Enabled = True
                        CodeEnable(t).Enabled = True

                        ProxUser(t).Enabled = True
                        If RBEditByCardNo.Checked = True Then
                            ProxCardNo(t).Enabled = True
                        Else
                            ProxCodeL(t).Enabled = True
                            ProxCodeU(t).Enabled = True
                        End If
                        ' The prox access code is editable only when a security level other than
                        ' index 0 is chosen.
                        If CBSecurityLevel.SelectedIndex <> 0 Then ProxAccessCode(t).Enabled = True
                        ProxEnable(t).Enabled = True

                        ProxUser(t).Visible = True
                        ProxUserText(t).Visible = False
                        t = t + 1
                    End While
                End If
                t = 0
                While t < 10
                    AccessCodeTB(t).Enabled = False
                    t = t + 1
                End While

            End If

        End If
    End Sub
    ''' <summary>
    ''' CBProxType index 1 disables the code and prox fields of all ten rows. Any other index
    ''' re-enables them only when CBMode is at index 1. This enables both code parts whatever the
    ''' edit radio buttons show, and enables the access code only for security index 1, not for
    ''' every nonzero index as UpdateMode does.
    ''' </summary>
    Private Sub CBProxType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBProxType.SelectedIndexChanged
        Dim t As Integer, f As Integer
        If CBProxType.SelectedIndex = 1 Then ' user code
            t = 0
            While t < 10
                CodeUser(t).Enabled = False
                CodeCode(t).Enabled = False
                CodeEnable(t).Enabled = False

                ProxUser(t).Enabled = False
                ProxCodeL(t).Enabled = False
                ProxCodeU(t).Enabled = False

                ProxAccessCode(t).Enabled = False

                t = t + 1
            End While
        ElseIf CBMode.SelectedIndex = 1 Then
            f = 0
            While f < 10
                CodeUser(f).Enabled = True
                CodeCode(f).Enabled = True
                CodeEnable(f).Enabled = True

                ProxUser(f).Enabled = True
                ProxCodeL(f).Enabled = True
                ProxCodeU(f).Enabled = True
                If CBSecurityLevel.SelectedIndex = 1 Then ProxAccessCode(f).Enabled = True
                ProxEnable(f).Enabled = True

                f = f + 1
            End While
        End If

    End Sub

    ''' <summary>
    ''' Each wheel notch moves one row whatever the size of Delta; a positive Delta moves back.
    ''' Value stays between 1 and Maximum-9. For example, with Maximum 20, Value 11 fails 11+9 &lt;
    ''' 20 and stops there. ScrollCodes runs only when Value changed.
    ''' </summary>
    Private Sub TabPage6_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPage6.MouseWheel
        If e.Delta > 0 Then
            If VScrollBarCode.Value > 1 Then
                VScrollBarCode.Value -= 1
                ScrollCodes()
            End If
        Else
            If VScrollBarCode.Value + 9 < VScrollBarCode.Maximum Then
                VScrollBarCode.Value += 1
                ScrollCodes()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same wheel rule as the code tab, applied to the prox rows through VScrollBarProx and
    ''' ScrollProx.
    ''' </summary>
    Private Sub TabPage7_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPage7.MouseWheel

        If e.Delta > 0 Then
            If VScrollBarProx.Value > 1 Then
                VScrollBarProx.Value -= 1
                ScrollProx()
            End If
        Else
            If VScrollBarProx.Value + 9 < VScrollBarProx.Maximum Then
                VScrollBarProx.Value += 1
                ScrollProx()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same wheel rule for the apartment rows. ScrollingProcess is True only while ScrollApts runs
    ''' here. ApartmentNameChange is restored afterwards, so name-box TextChanged events raised by
    ''' the scroll do not leave the flag set.
    ''' </summary>
    Private Sub TabPage2_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabPage2.MouseWheel
        Dim apng As Boolean
        apng = ApartmentNameChange
        ScrollingProcess = True
        If e.Delta > 0 Then
            If aptVScrollBar.Value > 1 Then
                aptVScrollBar.Value -= 1
                ScrollApts()
            End If
        Else
            If aptVScrollBar.Value + 9 < aptVScrollBar.Maximum Then
                aptVScrollBar.Value += 1
                ScrollApts()
            End If
        End If
        ApartmentNameChange = apng
        ScrollingProcess = False
    End Sub
    ''' <summary>
    ''' Text that matches no list item gives SelectedIndex -1; the check skips that case, so
    ''' UploadWordDelay keeps its previous value.
    ''' </summary>
    Private Sub UploadSpeed_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles UploadSpeed.TextChanged
        If UploadSpeed.SelectedIndex >= 0 Then
            UploadWordDelay = UploadSpeed.SelectedIndex
        End If
    End Sub
    ''' <summary>
    ''' Acts only on the ten rows on screen. updatedatList then carries the new checkbox states into
    ''' the list before UpdateView redraws.
    ''' </summary>
    Private Sub BuEnable10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuEnable10.Click
        Dim t As Integer
        t = 0
        While t < 10
            ProxEnable(t).Checked = True
            t = t + 1
        End While

        updatedatList()
        UpdateView()
    End Sub
    ''' <summary>
    ''' Mirror of BuEnable10, clearing the prox enable boxes of the visible rows.
    ''' </summary>
    Private Sub BuDisable10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuDisable10.Click
        Dim t As Integer
        t = 0
        While t < 10
            ProxEnable(t).Checked = False
            t = t + 1
        End While

        updatedatList()
        UpdateView()
    End Sub
    ''' <summary>
    ''' Same pattern for the code enable boxes: clear all ten, then updatedatList and UpdateView.
    ''' </summary>
    Private Sub BuCodeDisable10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuCodeDisable10.Click
        Dim t As Integer
        t = 0
        While t < 10
            CodeEnable(t).Checked = False
            t = t + 1
        End While
        updatedatList()
        UpdateView()
    End Sub
    Private Sub BuCodeEnable10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuCodeEnable10.Click
        Dim t As Integer
        t = 0
        While t < 10
            CodeEnable(t).Checked = True
            t = t + 1
        End While

        updatedatList()
        UpdateView()
    End Sub

    ''' <summary>
    ''' Accepts digits and control keys such as Backspace and rejects everything else. Char.IsNumber
    ''' also accepts non-ASCII numeric characters, unlike the 48 to 57 checks used below.
    ''' </summary>
    Private Sub TB_2216_RLY1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TB_2216_RLY1.KeyPress, TB_2216_RLY8.KeyPress, TB_2216_RLY7.KeyPress, TB_2216_RLY6.KeyPress, TB_2216_RLY5.KeyPress, TB_2216_RLY4.KeyPress, TB_2216_RLY3.KeyPress, TB_2216_RLY2.KeyPress
        If Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBEditBySiteUserCode.CheckedChanged
        Dim t As Integer
        ' Returns early while the row arrays are not yet filled, as when this event fires during
        ' form setup.
        If ProxCardNo(0) Is Nothing Then Exit Sub
        ' Only the box becoming checked acts: the card number fields are disabled and both code
        ' parts enabled for all ten rows.
        If RBEditBySiteUserCode.Checked = True Then
            t = 0
            While t < 10
                ProxCardNo(t).Enabled = False
                ProxCodeU(t).Enabled = True
                ProxCodeL(t).Enabled = True
                t = t + 1
            End While
        End If
    End Sub

    Private Sub RBEditByCardNo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBEditByCardNo.CheckedChanged
        Dim t As Integer
        ' The reverse of the handler above: card number fields on, code parts off, done only when
        ' this box becomes checked.
        If RBEditByCardNo.Checked = True Then
            t = 0
            While t < 10
                ProxCardNo(t).Enabled = True
                ProxCodeU(t).Enabled = False
                ProxCodeL(t).Enabled = False
                t = t + 1
            End While
        End If
    End Sub

    ''' <summary>
    ''' Backspace (8) passes; any other key outside '0' to '9' is rejected, including control keys
    ''' such as Ctrl+C. A digit is judged as if appended to the end of the text, whatever the caret
    ''' position: "25" plus "6" gives 256, which is rejected, while "25" plus "5" is accepted. A
    ''' failed conversion also rejects the key.
    ''' </summary>
    Private Sub TBHomeSwitch_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TBHomeSwitch.KeyPress
        Dim i As Integer
        If Asc(e.KeyChar) = 8 Then
            'pass
        ElseIf Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        Else
            Try
                i = CInt(TBHomeSwitch.Text & e.KeyChar)
                If i > 255 Then
                    e.Handled = True
                End If
            Catch ex As Exception
                e.Handled = True
                Exit Sub
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Same digit filter, capped at 255.
    ''' </summary>
    Private Sub TBLock4212_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TBLock4212.KeyPress
        Dim i As Integer
        If Asc(e.KeyChar) = 8 Then
            'pass
        ElseIf Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        Else
            Try
                i = CInt(TBLock4212.Text & e.KeyChar)
                If i > 255 Then
                    e.Handled = True
                End If
            Catch ex As Exception
                e.Handled = True
                Exit Sub
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same digit filter, capped at 255.
    ''' </summary>
    Private Sub TBSpeech4212_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TBSpeech4212.KeyPress
        Dim i As Integer
        If Asc(e.KeyChar) = 8 Then
            'pass
        ElseIf Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        Else
            Try
                i = CInt(TBSpeech4212.Text & e.KeyChar)
                If i > 255 Then
                    e.Handled = True
                End If
            Catch ex As Exception
                e.Handled = True
                Exit Sub
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Same digit filter but capped at 120, so "12" plus "1" (121) is rejected.
    ''' </summary>
    Private Sub TB4212CallingTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB4212CallingTime.KeyPress
        Dim i As Integer
        If Asc(e.KeyChar) = 8 Then
            'pass
        ElseIf Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
            e.Handled = True
        Else
            Try
                i = CInt(TB4212CallingTime.Text & e.KeyChar)
                If i > 120 Then
                    e.Handled = True
                End If
            Catch ex As Exception
                e.Handled = True
                Exit Sub
            End Try

        End If

    End Sub
    Private Sub TBAptNo0_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TBAptNo0.TextChanged

    End Sub

    Private Sub TBSpeech4212_TextChanged(sender As Object, e As EventArgs) Handles TBSpeech4212.TextChanged

    End Sub
    Private Sub TBLock4212_TextChanged(sender As Object, e As EventArgs) Handles TBLock4212.TextChanged

    End Sub
    ''' <summary>
    ''' While CBDoorMode4283 is at index 1, calling mode index 0 is not allowed and is moved to 1.
    ''' That assignment raises this handler again, which then finds index 1 and does nothing.
    ''' </summary>
    Private Sub CBCallingMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBCallingMode.SelectedIndexChanged
        If CBDoorMode4283.SelectedIndex = 1 Then
            If CBCallingMode.SelectedIndex = 0 Then
                CBCallingMode.SelectedIndex = 1
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only when mnu4312 is checked: door mode index 1 lists doors 9 to 16, any other index lists 1
    ''' to 8. The door selection is then set to the door mode index, so mode 1 selects "10" and mode
    ''' 0 selects "1".
    ''' </summary>
    Private Sub CBDoorMode4212_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBDoorMode4212.SelectedIndexChanged
        Dim s As Integer, t As Integer, u As Integer
        If mnu4312.Checked Then
            s = CBDoorMode4212.SelectedIndex
            If CBDoorMode4212.SelectedIndex = 1 Then
                CBDoorNo4212.Items.Clear()
                t = 9
                While t <= 16
                    CBDoorNo4212.Items.Add(t.ToString)
                    t = t + 1
                End While
                CBDoorNo4212.SelectedIndex = 1
                CBDoorNo4212.SelectedIndex = s
            Else
                CBDoorNo4212.Items.Clear()
                u = 1
                While u <= 8
                    CBDoorNo4212.Items.Add(u.ToString)
                    u = u + 1
                End While
                CBDoorNo4212.SelectedIndex = 1
                CBDoorNo4212.SelectedIndex = s
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any door mode change moves calling mode index 0 to 1, whatever door mode was chosen; the
    ''' CBCallingMode handler then sees index 1 and stops.
    ''' </summary>
    Private Sub CBDoorMode4283_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBDoorMode4283.SelectedIndexChanged
        If CBCallingMode.SelectedIndex = 0 Then
            CBCallingMode.SelectedIndex = 1
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Copies the used lines of other dat files into the list, starting at the 1-based line in
    ''' MergeFromLine, and asks after each file whether to merge another.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        Dim x As String, y As String, z As Integer, testVX2X As VXdatFiles, openOK As Boolean, i As Integer, doNext As Boolean = True

        If Trim(Me.MergeFromLine.Text) = "" Or Not IsNumeric(Me.MergeFromLine.Text) Then
            MsgBox("Please choose which line to merge from")
            Exit Sub
        End If

        ' Edits still on screen go into the list first, or the UpdateView below would drop them.
        updatedatList()
        Do While doNext
            Dim a = MsgBoxResult.Yes
            ' z is the 0-based list index for the next copied line.
            z = CInt(MergeFromLine.Text) - 1

            testVX2X = New VXdatFiles
            openOK = False

            If Me.datOpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                testVX2X.DataFileName = Me.datOpenFileDialog.FileName
                openOK = testVX2X.OpenDatFile
                If openOK = True Then
                    ' Scans the 998 lines of the opened file. A line is copied when characters 4
                    ' to 9 are not blank, and copied lines are packed one after another with no
                    ' gaps.
                    For i = 1 To 998
                        x = testVX2X(i - 1)
                        If Trim(Mid(x, 4, 6)) <> "" Then
                            y = fVXDatFiles(z)
                            ' The target keeps its own first three characters and takes the rest
                            ' from the source. For example, target "001…" and source "005ABCDEF…"
                            ' give "001ABCDEF…".
                            y = Mid(y, 1, 3) & Mid(x, 4, x.Length)
                            fVXDatFiles.UpdateListLine(y, z)
                            z = z + 1
                            If z >= 998 Then
                                Exit For
                            End If
                        End If
                    Next
                Else

                End If
            End If
            ' Adding 1 turns the next 0-based index back into a 1-based line number. For example,
            ' starting at "1", copying three lines leaves z = 3 and the box shows "4", so the next
            ' file continues at index 3. A cancelled dialog leaves the number unchanged.
            z = z + 1
            MergeFromLine.Text = z.ToString
            UpdateView()

            a = MsgBox("Merge Another File?", vbYesNo, "Merge More?")
            Select Case a
                Case MsgBoxResult.No
                    doNext = False
            End Select
        Loop
    End Sub

    ''' <summary>
    ''' Only when mnuCST2210 is checked: master/slave index 2 disables the transfer ID, and any
    ''' other index enables it.
    ''' </summary>
    Private Sub CBMasterSlave4283_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CBMasterSlave4283.SelectedIndexChanged
        If mnuCST2210.Checked Then
            If CBMasterSlave4283.SelectedIndex = 2 Then
                NUDTransferID.Enabled = False
            Else
                NUDTransferID.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Selects the CST2210 variant with CST2210_998 False. updatedatList runs before the system
    ''' switch. Every system menu item is cleared, then this item and its parent mnuCST2210 are
    ''' checked, before UpdateSystem and UpdateView apply the change. updatedatList runs again after
    ''' the redraw.
    ''' </summary>
    Private Sub ToolStripMenuItemCST2210500_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCST2210500.Click
        updatedatList()
        mnu2202.Checked = False
        mnu4212.Checked = False
        mnuVX2300.Checked = False
        mnuUIM138.Checked = False
        mnu4283.Checked = False
        mnu2216.Checked = False
        mnu2216R1.Checked = False
        mnu4384.Checked = False
        mnuCST2310.Checked = False
        mnu4312.Checked = False
        mnuCST2210.Checked = False
        ToolStripMenuItemCST2210998.Checked = False
        ToolStripMenuItemCST2210500.Checked = True
        CST2210_998 = False
        mnuCST2210.Checked = True
        UpdateSystem()
        UpdateView()
        updatedatList()
    End Sub

    ''' <summary>
    ''' Mirror of the handler above, selecting the variant with CST2210_998 True.
    ''' </summary>
    Private Sub ToolStripMenuItemCST2210998_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCST2210998.Click
        updatedatList()
        mnu2202.Checked = False
        mnu4212.Checked = False
        mnuVX2300.Checked = False
        mnuUIM138.Checked = False
        mnu4283.Checked = False
        mnu2216.Checked = False
        mnu2216R1.Checked = False
        mnu4384.Checked = False
        mnuCST2310.Checked = False
        mnu4312.Checked = False
        mnuCST2210.Checked = False
        ToolStripMenuItemCST2210500.Checked = False
        ToolStripMenuItemCST2210998.Checked = True
        CST2210_998 = True
        mnuCST2210.Checked = True
        UpdateSystem()
        UpdateView()
        updatedatList()
    End Sub
End Class
