' Event handlers for a Windows Forms partial class that drive the logo and line text boxes and the
' serial connection menu. One checkbox handler rewrites a text box's contents through CentreText
' or LeftAlignText and sets its on-screen alignment to match. A shared click handler uses the form
' field TBPreviousFocus so that only the first click into a box selects all of its text. The menu
' handlers refresh the port list, rerun port detection with the buttons disabled, or open and
' close VXSerialPort by hand. The manual connect handler keeps fVXSerial.OnlineStatus, the status
' label and the download, upload and baud-rate menu items in step.
Option Strict Off
Option Explicit On


Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Text


Partial Public Class mainForm

	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Sixteen checkboxes share this handler, and it dispatches on the sender's Name string, so a
	''' checkbox renamed in the designer without changing its Case string falls through the Select
	''' and does nothing. Each case changes both the stored Text, replaced by the helper's return
	''' value, and the TextAlign display property, so the box's contents change as well as its
	''' on-screen alignment.
	''' </summary>
	Private Sub BuTextCentreM1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuTextCentreM1.CheckedChanged, BuTextCentreM2.CheckedChanged, BuTextCentreS1.CheckedChanged, BuTextCentreS2.CheckedChanged, BuTextCentreL11.CheckedChanged, BuTextCentreL12.CheckedChanged, BuTextCentreL21.CheckedChanged, BuTextCentreL22.CheckedChanged, BuTextCentreL31.CheckedChanged, BuTextCentreL32.CheckedChanged, BuTextCentreL41.CheckedChanged, BuTextCentreL42.CheckedChanged, BuTextCentreL51.CheckedChanged, BuTextCentreL52.CheckedChanged, BuTextCentreM.CheckedChanged, BuTextCentreS.CheckedChanged
		' CType throws InvalidCastException if the sender is not a CheckBox; every event in the
		' Handles list comes from a CheckBox.
		Select Case CType(sender, CheckBox).Name

			Case "BuTextCentreM1"
				' Unchecked means left alignment. Each toggle passes the box's current contents
				' through the helper again rather than restoring any earlier copy.
				If BuTextCentreM1.Checked = False Then
					TBLogo1A.Text = LeftAlignText(TBLogo1A.Text)
					TBLogo1A.TextAlign = HorizontalAlignment.Left
				Else
					TBLogo1A.Text = CentreText(TBLogo1A.Text)
					TBLogo1A.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreM2"
				If BuTextCentreM2.Checked = False Then
					TBLogo1B.Text = LeftAlignText(TBLogo1B.Text)
					TBLogo1B.TextAlign = HorizontalAlignment.Left
				Else
					TBLogo1B.Text = CentreText(TBLogo1B.Text)
					TBLogo1B.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreS1"
				If BuTextCentreS1.Checked = False Then
					TBLogo2A.Text = LeftAlignText(TBLogo2A.Text)
					TBLogo2A.TextAlign = HorizontalAlignment.Left
				Else
					TBLogo2A.Text = CentreText(TBLogo2A.Text)
					TBLogo2A.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreS2"
				If BuTextCentreS2.Checked = False Then
					TBLogo2B.Text = LeftAlignText(TBLogo2B.Text)
					TBLogo2B.TextAlign = HorizontalAlignment.Left
				Else
					TBLogo2B.Text = CentreText(TBLogo2B.Text)
					TBLogo2B.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL11"
				If BuTextCentreL11.Checked = False Then
					TBA1L1.Text = LeftAlignText(TBA1L1.Text)
					TBA1L1.TextAlign = HorizontalAlignment.Left
				Else
					TBA1L1.Text = CentreText(TBA1L1.Text)
					TBA1L1.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL12"
				If BuTextCentreL12.Checked = False Then
					TBA1L2.Text = LeftAlignText(TBA1L2.Text)
					TBA1L2.TextAlign = HorizontalAlignment.Left
				Else
					TBA1L2.Text = CentreText(TBA1L2.Text)
					TBA1L2.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL21"
				If BuTextCentreL21.Checked = False Then
					TBA2L1.Text = LeftAlignText(TBA2L1.Text)
					TBA2L1.TextAlign = HorizontalAlignment.Left
				Else
					TBA2L1.Text = CentreText(TBA2L1.Text)
					TBA2L1.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL22"
				If BuTextCentreL22.Checked = False Then
					TBA2L2.Text = LeftAlignText(TBA2L2.Text)
					TBA2L2.TextAlign = HorizontalAlignment.Left
				Else
					TBA2L2.Text = CentreText(TBA2L2.Text)

					TBA2L2.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL31"
				If BuTextCentreL31.Checked = False Then
					TBA3L1.Text = LeftAlignText(TBA3L1.Text)
					TBA3L1.TextAlign = HorizontalAlignment.Left
				Else
					TBA3L1.Text = CentreText(TBA3L1.Text)

					TBA3L1.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL32"
				If BuTextCentreL32.Checked = False Then
					TBA3L2.Text = LeftAlignText(TBA3L2.Text)
					TBA3L2.TextAlign = HorizontalAlignment.Left
				Else
					TBA3L2.Text = CentreText(TBA3L2.Text)
					TBA3L2.TextAlign = HorizontalAlignment.Center
				End If
			Case "BuTextCentreL41"
				If BuTextCentreL41.Checked = False Then
					TBA4L1.Text = LeftAlignText(TBA4L1.Text)
					TBA4L1.TextAlign = HorizontalAlignment.Left
				Else
					TBA4L1.Text = CentreText(TBA4L1.Text)
					TBA4L1.TextAlign = HorizontalAlignment.Center
				End If
			Case "BuTextCentreL42"
				If BuTextCentreL42.Checked = False Then
					TBA4L2.Text = LeftAlignText(TBA4L2.Text)
					TBA4L2.TextAlign = HorizontalAlignment.Left
				Else
					TBA4L2.Text = CentreText(TBA4L2.Text)
					TBA4L2.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL51"
				If BuTextCentreL51.Checked = False Then
					TBA5L1.Text = LeftAlignText(TBA5L1.Text)
					TBA5L1.TextAlign = HorizontalAlignment.Left
				Else
					TBA5L1.Text = CentreText(TBA5L1.Text)
					TBA5L1.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreL52"
				If BuTextCentreL52.Checked = False Then
					TBA5L2.Text = LeftAlignText(TBA5L2.Text)
					TBA5L2.TextAlign = HorizontalAlignment.Left
				Else
					TBA5L2.Text = CentreText(TBA5L2.Text)
					TBA5L2.TextAlign = HorizontalAlignment.Center
				End If

			' These two checkboxes drive TBLogo1 and TBLogo2, separate boxes from TBLogo1A to
			' TBLogo2B, which the first four cases handle.
			Case "BuTextCentreM"
				If BuTextCentreM.Checked = False Then
					TBLogo1.Text = LeftAlignText(TBLogo1.Text)
					TBLogo1.TextAlign = HorizontalAlignment.Left
				Else
					TBLogo1.Text = CentreText(TBLogo1.Text)
					TBLogo1.TextAlign = HorizontalAlignment.Center
				End If

			Case "BuTextCentreS"
				If BuTextCentreS.Checked = False Then
					TBLogo2.Text = LeftAlignText(TBLogo2.Text)
					TBLogo2.TextAlign = HorizontalAlignment.Left
				Else
					TBLogo2.Text = CentreText(TBLogo2.Text)
					TBLogo2.TextAlign = HorizontalAlignment.Center
				End If

		End Select

	End Sub
	''' <summary>
	''' Nineteen text boxes share this click handler. TBPreviousFocus holds the name of the last box
	''' that got a select-all. For example, clicking TBA1L1 selects its whole text and stores
	''' "TBA1L1", and a second click there leaves the caret where the user clicked. Clicking TBLine1
	''' and then TBA1L1 selects all of TBA1L1's text again.
	''' </summary>
	Private Sub TBLogo1A_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
		Handles TBLogo1A.Click, TBLogo1B.Click, TBLogo2A.Click, TBLogo2B.Click, _
	  TBA1L1.Click, TBA1L2.Click, TBA2L1.Click, TBA2L2.Click, TBA3L1.Click, _
	  TBA3L2.Click, TBA4L1.Click, TBA4L2.Click, TBA5L1.Click, TBA5L2.Click, _
	  TBLogo1.Click, TBLogo2.Click, TBLine1.Click, TBLine2.Click, TBLine3.Click
		' Dispatch is by control name, so each new box needs a Case here as well as a Handles
		' entry. Without a matching Case the click is silently ignored.
		Select Case CType(sender, TextBox).Name
			Case "TBLogo1A"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					' Select(0, Length) covers the whole text. An empty box gives a zero-length
					' selection, but its name is still recorded.
					TBLogo1A.Select(0, TBLogo1A.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBLogo1B"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLogo1B.Select(0, TBLogo1B.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBLogo2A"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLogo2A.Select(0, TBLogo2A.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBLogo2B"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLogo2B.Select(0, TBLogo2B.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBA1L1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA1L1.Select(0, TBA1L1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBA1L2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA1L2.Select(0, TBA1L2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBA2L1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA2L1.Select(0, TBA2L1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBA2L2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA2L2.Select(0, TBA2L2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBA3L1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA3L1.Select(0, TBA3L1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBA3L2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA3L2.Select(0, TBA3L2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBA4L1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA4L1.Select(0, TBA4L1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBA4L2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA4L2.Select(0, TBA4L2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBA5L1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA5L1.Select(0, TBA5L1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBA5L2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBA5L2.Select(0, TBA5L2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBLogo1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLogo1.Select(0, TBLogo1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If
			Case "TBLogo2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLogo2.Select(0, TBLogo2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBLine1"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLine1.Select(0, TBLine1.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBLine2"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLine2.Select(0, TBLine2.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

			Case "TBLine3"
				If TBPreviousFocus <> CType(sender, TextBox).Name Then
					TBLine3.Select(0, TBLine3.Text.Length)
					TBPreviousFocus = CType(sender, TextBox).Name
				End If

		End Select

	End Sub
	''' <summary>
	''' The list is updated before CommRefresh runs, so the refresh works from the current data.
	''' </summary>
	Private Sub mnuRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefreshList.Click
		updatedatList()
		CommRefresh()
	End Sub

	''' <summary>
	''' The buttons stay disabled for the whole run of commDetect, so the user cannot start another
	''' action while detection is searching. EnableButtons is reached only after commDetect returns.
	''' </summary>
	Private Sub mnuCheckConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckConnection.Click
		updatedatList()
		UpdateView()
		DisableButtons()
		' The splash's bypass is for the search at start; a check asked for here searches.
		bypassSearch = False
		commDetect()
		EnableButtons()
	End Sub

	Private Sub mnuManuallyConnect_Click(ByVal sender As Object, ByVal e As EventArgs) _
	  Handles mnuManuallyConnect.Click

		' The Checked state read here decides the action: checked opens the port chosen in
		' mnuPortList, and unchecked closes it.
		If mnuManuallyConnect.Checked Then
			Try
				' The port is closed first because SerialPort does not allow PortName to change
				' while it is open. Closing a port that is not open is harmless, so this also
				' works on the first connect.
				VXSerialPort.Close()
				' The port name comes from the text of mnuPortList, so whatever entry is shown
				' there is the port that gets opened.
				VXSerialPort.PortName = Me.mnuPortList.Text
				VXSerialPort.Open()
				ToolStripStatusLabel.Visible = False
				DownloadToolStripMenuItem.Enabled = True
				UploadToolStripMenuItem.Enabled = True
				' On success the form is marked online and the download, upload and four baud-rate
				' items are enabled. The failure and disconnect branches reverse exactly this set.
				fVXSerial.OnlineStatus = True
				ToolStripMenuItem2400.Enabled = True
				ToolStripMenuItem9600.Enabled = True
				ToolStripMenuItem19200.Enabled = True
				ToolStripMenuItem115200.Enabled = True
			Catch ex As Exception
				' Any exception from Close, the PortName assignment or Open lands here. The
				' message text comes from the resource manager for the current culture.
				MsgBox(RM.GetString("UnableToOpenPort", culture))
				fVXSerial.OnlineStatus = False
				ToolStripStatusLabel.Visible = True
				DownloadToolStripMenuItem.Enabled = False
				UploadToolStripMenuItem.Enabled = False
				' The menu item is unchecked so its check mark matches the port, which did not
				' open. The next click will therefore try to connect again.
				mnuManuallyConnect.Checked = False
				ToolStripMenuItem2400.Enabled = False
				ToolStripMenuItem9600.Enabled = False
				ToolStripMenuItem19200.Enabled = False
				ToolStripMenuItem115200.Enabled = False
				' Exit Sub skips UpdateView, so after a failed open the view is left as it was
				' before this click.
				Exit Sub
			End Try
		Else
			' The disconnect branch puts back the same offline state as the failure branch but
			' leaves the menu item's Checked value unchanged.
			VXSerialPort.Close()
			fVXSerial.OnlineStatus = False
			ToolStripStatusLabel.Visible = True
			DownloadToolStripMenuItem.Enabled = False
			UploadToolStripMenuItem.Enabled = False
			ToolStripMenuItem2400.Enabled = False
			ToolStripMenuItem9600.Enabled = False
			ToolStripMenuItem19200.Enabled = False
			ToolStripMenuItem115200.Enabled = False
		End If
		' UpdateView runs after both a successful open and a close, so the view reflects the new
		' connection state.
		UpdateView()
	End Sub


End Class
