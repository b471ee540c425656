''' <summary>
''' Shows a splash form whose label keeps a rolling log of the serial object's status text, polled
''' on a timer. On load it sets the title from the assembly title, or from the assembly name if the
''' title is empty. Checking the box sets mainForm.bypassSearch.
''' </summary>
Public NotInheritable Class Splash2202PC
    Dim LaStatusString As String
    Dim LaStatusString1 As String
    Dim LaStringQty As Integer

    Private Sub Splash2202PC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LaStringQty = 0
        LaStatusString = ""
        Dim ApplicationTitle As String
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.ApplicationTitle.Text = ApplicationTitle
    End Sub

    Private Sub TimerSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSplash.Tick
        ' Skip the tick while the status still equals the last one shown, so each new message is
        ' appended only once.
        If LaStatusString1 = mainForm.fVXSerial.InfoStatus Then Return
        ' The first new message clears the label's design-time text.
        If LaStringQty = 0 Then
            Label1.Text = ""
        End If
        LaStringQty = LaStringQty + 1
        LaStatusString = Label1.Text
        ' From the seventh message on, cut everything up to and including the first CrLf (two
        ' characters), dropping the oldest line. Because the first message is appended after an
        ' empty string, the label's first line starts out blank.
        If LaStringQty >= 7 Then
            LaStatusString = LaStatusString.Substring(LaStatusString.IndexOf(ControlChars.CrLf) + 2, LaStatusString.Length - LaStatusString.IndexOf(ControlChars.CrLf) - 2)
        End If
        Label1.Text = LaStatusString + ControlChars.CrLf + mainForm.fVXSerial.InfoStatus
        LaStatusString1 = mainForm.fVXSerial.InfoStatus
        Label1.Refresh()
        CBBypassDeviceSearch.Refresh()
        ' Pumps pending UI messages so the label and checkbox repaint while other work holds the
        ' thread.
        My.Application.DoEvents()
    End Sub
    Private Sub CBBypassDeviceSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBBypassDeviceSearch.CheckedChanged
        If CBBypassDeviceSearch.Checked = True Then
            mainForm.bypassSearch = True
            ' Once checked, the box is disabled, so the bypass cannot be turned off again from
            ' this form.
            CBBypassDeviceSearch.Enabled = False
        Else
            mainForm.bypassSearch = False
        End If
        CBBypassDeviceSearch.Refresh()
    End Sub
End Class
