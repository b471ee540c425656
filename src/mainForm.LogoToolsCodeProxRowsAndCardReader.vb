' Handles part of the main form's events: choosing the target panel model from the menu, the
' exclusive logo drawing tools, and the ten rows of proximity fob codes. Fob codes come either
' from a USB HID reader or from a reader whose keystrokes collect in RFID_Rec. The HID reader is
' found the first time the fob tab is opened, and is read through SendReport, the bounded waits of
' ReceiveReport and Get_the_card, and the shared OutData/InData buffers. Both paths split the card
' identifier into a lower and an upper 16-bit code and a combined card number, then call
' updatedatList and UpdateView, as most edit handlers here do. The SAK value stored by the last
' HID read is also consulted by the keystroke path, and the upload menu sends the list to the
' panel after a master-code check.
Imports System.Resources
Imports System.Threading
Imports System.Runtime.CompilerServices
Imports HIDLibrary

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the eleven model menu items act as one radio group: all are unchecked, then only the
    ''' sender, matched by control name, is checked again. updatedatList runs before the change and
    ''' again after UpdateSystem and UpdateView apply the new model. An item added to the Handles
    ''' list also needs its own Case, or no item ends up checked.
    ''' </summary>
    Private Sub mnu2202_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnu2202.Click, mnuVX2300.Click, mnuUIM138.Click, mnu4283.Click, mnu4212.Click, mnu2216.Click, mnu2216R1.Click, mnu4384.Click, mnuCST2310.Click, mnu4312.Click, mnuCST2210.Click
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
        Select Case CType(sender, ToolStripMenuItem).Name
            Case Is = "mnu2202"
                mnu2202.Checked = True
            Case Is = "mnu4212"
                mnu4212.Checked = True
            Case Is = "mnuVX2300"
                mnuVX2300.Checked = True
            Case Is = "mnuUIM138"
                mnuUIM138.Checked = True
            Case Is = "mnu4283"
                mnu4283.Checked = True
            Case Is = "mnu2216"
                mnu2216.Checked = True
            Case Is = "mnu2216R1"
                mnu2216R1.Checked = True
            Case Is = "mnu4384"
                mnu4384.Checked = True
            Case Is = "mnuCST2310"
                mnuCST2310.Checked = True
            Case Is = "mnu4312"
                mnu4312.Checked = True
            Case Is = "mnuCST2210"
                mnuCST2210.Checked = True
        End Select
        UpdateSystem()
        UpdateView()
        updatedatList()
    End Sub

    ''' <summary>
    ''' The drawing-tool check boxes form an exclusive set. Checking one clears the others. Clicking
    ''' the active one unchecks it, and this branch sets it back, so the active tool stays active.
    ''' The CBErase, CBBox, CBEBox and CBLogoText handlers repeat this pattern.
    ''' </summary>
    Private Sub CBPaint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CBPaint.Click
        If CBPaint.Checked Then
            CBErase.Checked = False
            CBBox.Checked = False
            CBEBox.Checked = False
            CBLogoText.Checked = False
            CBLogoTextSmall.Checked = False
        Else
            CBPaint.Checked = True
        End If
    End Sub

    Private Sub CBErase_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CBErase.Click
        If CBErase.Checked Then
            CBPaint.Checked = False
            CBBox.Checked = False
            CBEBox.Checked = False
            CBLogoText.Checked = False
            CBLogoTextSmall.Checked = False
        Else
            CBErase.Checked = True
        End If
    End Sub

    Private Sub CBBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CBBox.Click
        If CBBox.Checked Then
            CBPaint.Checked = False
            CBErase.Checked = False
            CBEBox.Checked = False
            CBLogoText.Checked = False
            CBLogoTextSmall.Checked = False
        Else
            CBBox.Checked = True
        End If
    End Sub

    Private Sub CBEBox_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CBEBox.Click
        If CBEBox.Checked Then
            CBPaint.Checked = False
            CBErase.Checked = False
            CBBox.Checked = False
            CBLogoText.Checked = False
            CBLogoTextSmall.Checked = False
        Else
            CBEBox.Checked = True
        End If
    End Sub

    Private Sub CBLogoText_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CBLogoText.Click
        If CBLogoText.Checked Then
            CBPaint.Checked = False
            CBErase.Checked = False
            CBBox.Checked = False
            CBEBox.Checked = False
            CBLogoTextSmall.Checked = False
        Else
            CBLogoText.Checked = True
        End If
    End Sub

    Private Sub BuClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BuClear.Click
        ' The upper bound is inclusive, so indices 0 through 8192 (8193 entries) are cleared, and
        ' Logo1Pixels must be at least that long.
        For LLevel As Integer = 0 To 8192
            Logo1Pixels(LLevel) = False
        Next
        If PictureBox2.Image IsNot Nothing Then
            PictureBox2.Image = Nothing
        End If
        TabPage3.Refresh()
    End Sub

    Private Sub VScrollBarCode_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VScrollBarCode.Scroll
        ' Only EndScroll triggers the refresh, so the list rebuild runs once when the thumb is
        ' released rather than on every scroll step.
        If e.Type = ScrollEventType.EndScroll Then
            ScrollCodes()
        End If
    End Sub


    ''' <summary>
    ''' Shows the wait cursor around the rebuild. ScrollProx below does the same for the prox scroll
    ''' bar.
    ''' </summary>
    Private Sub ScrollCodes()
        Me.Cursor = Cursors.WaitCursor
        updatedatList()
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub VScrollBarProx_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VScrollBarProx.Scroll
        If e.Type = ScrollEventType.EndScroll Then
            ScrollProx()
        End If
    End Sub

    Private Sub ScrollProx()
        Me.Cursor = Cursors.WaitCursor
        updatedatList()
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim Parity As String
        Parity = ""
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        ' HID reader detection runs only while PIC18Detected is False, and only when the fob tab
        ' for the current model is selected. For 4212/4312 that tab's index depends on the
        ' security level: index 4 at level 0, index 3 at level 1.
        If SystemType = "4212" Or SystemType = "4312" Then
            If (CBSecurityLevel.SelectedIndex = 0 And TabControl1.SelectedIndex = 4) Or (CBSecurityLevel.SelectedIndex = 1 And TabControl1.SelectedIndex = 3) Then
                Try
                    If PIC18Detected = False Then
                        ' Only the first device matching NumericVID/NumericPID is used. Finding
                        ' one enables the ten read buttons and turns off the keystroke reader
                        ' option. GBRFID is disabled first, so CBEN_RFID_CheckedChanged ignores
                        ' the resulting uncheck and leaves the buttons enabled.
                        HidDeviceList = HidDevices.Enumerate(NumericVID, NumericPID)
                        If HidDeviceList.Length > 0 Then
                            HidPIC18 = HidDeviceList(0)
                            PIC18Detected = True
                            For FobToRead As Integer = 0 To 9
                                ProxFobRead(FobToRead).Enabled = True
                            Next
                            GBRFID.Enabled = False
                            CBEN_RFID.Checked = False
                        End If
                    End If
                Catch ex As Exception
                    ' If enumeration throws, the read buttons are still enabled. PIC18Detected
                    ' stays False, so detection is tried again on the next tab change.
                    For FobToRead As Integer = 0 To 9
                        ProxFobRead(FobToRead).Enabled = True
                    Next
                End Try
            End If
        End If
        ' Models 4283 and 4384 do the same detection on tab index 2, whatever the security level.
        If SystemType = "4283" Or SystemType = "4384" Then
            If TabControl1.SelectedIndex = 2 Then
                Try
                    If PIC18Detected = False Then
                        HidDeviceList = HidDevices.Enumerate(NumericVID, NumericPID)
                        If HidDeviceList.Length > 0 Then
                            HidPIC18 = HidDeviceList(0)
                            PIC18Detected = True
                            For FobToRead As Integer = 0 To 9
                                ProxFobRead(FobToRead).Enabled = True
                            Next
                            GBRFID.Enabled = False
                            CBEN_RFID.Checked = False
                        End If
                    End If
                Catch ex As Exception
                    For FobToRead As Integer = 0 To 9
                        ProxFobRead(FobToRead).Enabled = True
                    Next
                End Try
            End If
        End If
        ' The auto-fill names item is enabled only while tab index 1 is selected.
        If TabControl1.SelectedIndex = 1 Then
            mnuAutoFillName.Enabled = True
        Else
            mnuAutoFillName.Enabled = False
        End If
        updatedatList()
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BuFobRead0_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BUFobRead0.MouseClick, BUFobRead1.MouseClick, BUFobRead2.MouseClick, BUFobRead3.MouseClick, BUFobRead4.MouseClick, BUFobRead5.MouseClick, BUFobRead6.MouseClick, BUFobRead7.MouseClick, BUFobRead8.MouseClick, BUFobRead9.MouseClick
        ' With the keystroke reader enabled, a click only arms the capture. The first click clears
        ' RFID_Rec and starts TimRFID, whose tick abandons the capture, and later clicks while the
        ' prompt shows keep the partial buffer. The reader's keystrokes then reach the focused
        ' button's KeyDown handler below.
        If CBEN_RFID.Checked Then
            If LaPresentCard.Visible = False Then
                RFID_Rec = ""
                TimRFID.Enabled = True
            End If
            LaPresentCard.Visible = True
        Else
            ' Otherwise the row comes from the button name, and the HID read runs with all ten
            ' buttons disabled. Get_the_card pumps messages while it waits, so another click could
            ' otherwise start a second read.
            Dim FobToRead As Integer = 0
            Select Case DirectCast(sender, Button).Name
                Case Is = "BUFobRead0"
                    FobToRead = 0
                Case Is = "BUFobRead1"
                    FobToRead = 1
                Case Is = "BUFobRead2"
                    FobToRead = 2
                Case Is = "BUFobRead3"
                    FobToRead = 3
                Case Is = "BUFobRead4"
                    FobToRead = 4
                Case Is = "BUFobRead5"
                    FobToRead = 5
                Case Is = "BUFobRead6"
                    FobToRead = 6
                Case Is = "BUFobRead7"
                    FobToRead = 7
                Case Is = "BUFobRead8"
                    FobToRead = 8
                Case Is = "BUFobRead9"
                    FobToRead = 9
            End Select
            For I As Integer = 0 To 9
                ProxFobRead(I).Enabled = False
            Next
            LaPresentCard.Visible = True
            Get_the_card(FobToRead)
            LaPresentCard.Visible = False
            For I As Integer = 0 To 9
                ProxFobRead(I).Enabled = True
            Next
        End If
    End Sub

    Private Sub BUFobRead0_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles BUFobRead0.KeyDown, BUFobRead1.KeyDown, BUFobRead2.KeyDown, BUFobRead3.KeyDown, BUFobRead4.KeyDown, BUFobRead5.KeyDown, BUFobRead6.KeyDown, BUFobRead7.KeyDown, BUFobRead8.KeyDown, BUFobRead9.KeyDown
        Dim FobToRead As Integer
        Dim Goodcard As Boolean
        Dim ProxByteUL As Byte()
        Dim ProxBytesUL As Byte()
        Dim ProxBytesUL5Bytes As Byte()
        Dim ProxByteStrLong As Byte()
        Dim ProxByteStrShort As Byte()
        Dim i As Integer
        Dim XConvert As UInt32
        ' The row index comes from the button name; a name not listed leaves it at 0.
        Select Case DirectCast(sender, Button).Name
            Case Is = "BUFobRead0"
                FobToRead = 0
            Case Is = "BUFobRead1"
                FobToRead = 1
            Case Is = "BUFobRead2"
                FobToRead = 2
            Case Is = "BUFobRead3"
                FobToRead = 3
            Case Is = "BUFobRead4"
                FobToRead = 4
            Case Is = "BUFobRead5"
                FobToRead = 5
            Case Is = "BUFobRead6"
                FobToRead = 6
            Case Is = "BUFobRead7"
                FobToRead = 7
            Case Is = "BUFobRead8"
                FobToRead = 8
            Case Is = "BUFobRead9"
                FobToRead = 9
        End Select
        If CBEN_RFID.Checked And LaPresentCard.Visible Then
            ' Keys.D0–D9 and Keys.A–F have codes equal to the characters '0'–'9' and 'A'–'F', so
            ' Chr rebuilds each typed digit.
            RFID_Rec = RFID_Rec & Chr(e.KeyCode)
            Try
                ' A card is complete only when the buffer length is exactly 10 or 8 for the chosen
                ' format. Once the buffer grows past that length it can never match, and only the
                ' TimRFID tick clears it.
                If RB10D.Checked Or RB10H.Checked Then
                    If RFID_Rec.Length = 10 Then
                        Goodcard = True
                    End If
                ElseIf RB8D.Checked Or RB8H.Checked Then
                    If RFID_Rec.Length = 8 Then
                        Goodcard = True
                    End If
                End If
                If Goodcard Then
                    ReDim ProxBytesUL5Bytes(0 To 4)
                    ' The last hex pair becomes byte 0, so the value is read little-endian from the
                    ' last eight characters (the first two of ten are ignored). For example,
                    ' "0012345678" gives bytes &H78, &H56, &H34, &H12.
                    If RB8H.Checked Or RB10H.Checked Then
                        ProxBytesUL5Bytes(0) = Convert.ToInt32(Mid(RFID_Rec, RFID_Rec.Length - 1, 2), 16)
                        ProxBytesUL5Bytes(1) = Convert.ToInt32(Mid(RFID_Rec, RFID_Rec.Length - 3, 2), 16)
                        ProxBytesUL5Bytes(2) = Convert.ToInt32(Mid(RFID_Rec, RFID_Rec.Length - 5, 2), 16)
                        ProxBytesUL5Bytes(3) = Convert.ToInt32(Mid(RFID_Rec, RFID_Rec.Length - 7, 2), 16)
                    Else
                        If IsNumeric(RFID_Rec) Then
                            ' A 10-digit decimal above 4294967295 throws here. The empty Catch
                            ' swallows it, and the buffer and prompt stay until TimRFID clears
                            ' them.
                            ProxByteUL = BitConverter.GetBytes(Convert.ToUInt32(RFID_Rec))
                            ' Decimal input gives little-endian bytes in the same layout as the
                            ' HID path. Example: "0012345678" is &H00BC614E, giving bytes &H4E,
                            ' &H61, &HBC, &H00. The lower code becomes &H614E = 24910, the upper
                            ' &H00BC = 188, and the card number below rebuilds 188 × 65536 + 24910
                            ' = 12345678.
                            For i = 0 To ProxByteUL.Count - 1
                                ProxBytesUL5Bytes(i) = ProxByteUL(i)
                            Next
                        Else
                            ' Non-numeric decimal input leaves the buffer and the prompt as they
                            ' are.
                            Exit Sub
                        End If
                    End If
                    ' The buffer is cleared, the timer stopped and the prompt hidden only after a
                    ' successful parse. A failed parse leaves the capture to the timer.
                    RFID_Rec = ""
                    TimRFID.Enabled = False
                    LaPresentCard.Visible = False
                    ReDim ProxBytesUL(0 To 3)

                    ' SAK is whatever the last Get_the_card read stored. For a value outside this
                    ' set the code boxes keep their text. The card number below is then built from
                    ' the current lower-code text with a zero upper half, because ProxBytesUL
                    ' stays all zero.
                    If SAK = &H8 Or SAK = &H9 Or SAK = &H18 Or SAK = &H11 Or SAK = &H10 Or SAK = &H20 Or SAK = &H0 Then

                        ProxBytesUL(0) = ProxBytesUL5Bytes(0)
                        ProxBytesUL(1) = ProxBytesUL5Bytes(1)
                        ProxCodeL(FobToRead).Text = BitConverter.ToInt32(ProxBytesUL, 0).ToString

                        ProxBytesUL(0) = ProxBytesUL5Bytes(2)
                        ProxBytesUL(1) = ProxBytesUL5Bytes(3)
                        ProxCodeU(FobToRead).Text = BitConverter.ToInt32(ProxBytesUL, 0).ToString
                    End If

                    ' Card number = upper code × 65536 + lower code. Bytes 0–1 come from the lower
                    ' code's text parsed again as an integer, and bytes 2–3 from ProxBytesUL,
                    ' which still holds the upper pair. CInt throws on a non-numeric box, and the
                    ' empty Catch then leaves the card number unchanged.
                    ProxByteStrLong = BitConverter.GetBytes(CInt(ProxCodeL(FobToRead).Text))
                    ReDim ProxByteStrShort(0 To 3)
                    ProxByteStrShort(0) = ProxByteStrLong(0)
                    If ProxByteStrLong.Count > 1 Then
                        ProxByteStrShort(1) = ProxByteStrLong(1)
                    End If
                    ProxByteStrShort(2) = ProxBytesUL(0)
                    If ProxBytesUL.Count > 1 Then
                        ProxByteStrShort(3) = ProxBytesUL(1)
                    End If
                    XConvert = BitConverter.ToUInt32(ProxByteStrShort, 0)
                    ProxCardNo(FobToRead).Text = XConvert.ToString
                    updatedatList()
                    UpdateView()
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Acts only while GBRFID is enabled, so the automatic uncheck done when a HID reader is found
    ''' does not disable the read buttons.
    ''' </summary>
    Private Sub CBEN_RFID_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBEN_RFID.CheckedChanged
        If GBRFID.Enabled Then
            If CBEN_RFID.Checked Then
                For FobToRead As Integer = 0 To 9
                    ProxFobRead(FobToRead).Enabled = True
                Next
            Else
                For FobToRead As Integer = 0 To 9
                    ProxFobRead(FobToRead).Enabled = False
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ends an armed capture. It discards any partial keystrokes, hides the prompt and stops
    ''' itself; a successful read stops the timer before this.
    ''' </summary>
    Private Sub TimRFID_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimRFID.Tick
        RFID_Rec = ""
        LaPresentCard.Visible = False
        TimRFID.Enabled = False
    End Sub

    ''' <summary>
    ''' Adds OutData(1) through OutData(size − 1) and keeps the low byte. For Get_the_card, size is
    ''' OutData(2) = 6, so the bytes &amp;HF8, 6, 7, 3 and 10 sum to 274 = &amp;H112, and the
    ''' checksum is &amp;H12 (18). The UShort sum cannot overflow: at most 254 bytes of 255 each
    ''' total 64770.
    ''' </summary>
    Public Function CalcChecksum(ByVal size As Byte) As Byte
        Dim i, outchecksum As Byte
        Dim Chksum As UShort
        Chksum = 0
        size = size - 1
        For i = 1 To size
            Chksum = Chksum + OutData(i)
        Next
        outchecksum = Chksum And &HFF
        Return outchecksum
    End Function

    Public Function SendReport() As Boolean
        ' Byte 0 is cleared before each write. Commands are built from index 1 up, which is also
        ' where CalcChecksum starts.
        OutData(0) = 0
        Try
            HidPIC18.Write(OutData)
            Return True
        Catch ex As Exception
            MessageBox.Show(RM.GetString("ErrorSendRequest", culture), RM.GetString("Error1", culture))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Blocking read of one report into InData. It runs on a worker thread started by ReceiveReport
    ''' or Get_the_card, so the caller can bound the wait.
    ''' </summary>
    Public Sub GetReportResponse()
        Dim returnStatus As HidDeviceData
        returnStatus = HidPIC18.Read(0)
        InData = returnStatus.Data
    End Sub

    Public Function ReceiveReport() As Boolean
        ' Polls the reader thread with 1 ms sleeps up to 20001 times, so the timeout is at least
        ' about 20 seconds. The UI thread is blocked meanwhile, unlike in the DoEvents loop of
        ' Get_the_card.
        Dim rThread As Thread = New System.Threading.Thread(AddressOf GetReportResponse)
        Dim rslowdown As UInt16 = 0
        rThread.Start()
        Do
            rslowdown = rslowdown + 1
            System.Threading.Thread.Sleep(1)
        Loop While rThread.ThreadState <> System.Threading.ThreadState.Stopped And rslowdown <= 20000
        ' A thread still Running after the loop counts as a timeout: it is aborted, the user is
        ' told, and False is returned.
        If rThread.ThreadState = System.Threading.ThreadState.Running Then
            rThread.Abort()
            MessageBox.Show(RM.GetString("NoResponse", culture), RM.GetString("Timeout", culture))
            Return False
        End If
        Return True
    End Function

    Private Sub Get_the_card(ByVal FobToRead As Integer)
        Dim ProxBytesUL As Byte()
        Dim ProxByteStrLong As Byte()
        Dim ProxByteStrShort As Byte()
        ' Request bytes 1–5 are &HF8, 6, 7, 3 and 10, and byte 6 holds their checksum (18).
        ' OutData(2) also serves as the size passed to CalcChecksum.
        OutData(1) = &HF8
        OutData(2) = 6
        OutData(3) = 7
        OutData(4) = 3
        OutData(5) = 10
        OutData(6) = CalcChecksum(OutData(2))
        Try
            If SendReport() = False Then Exit Sub
            ' OutData(5) was just set to 10, so the two-reply branch is the one taken. The first
            ' reply must carry &HFF in byte 2, or the read ends silently. After that, a second
            ' reply with the card data is awaited.
            If OutData(5) <> 0 Then
                If ReceiveReport() = False Then Exit Sub
                If InData(2) <> &HFF Then Exit Sub
                Dim rThread As Thread = New System.Threading.Thread(AddressOf GetReportResponse)
                Dim rslowdown As UInt16 = 0
                rThread.Start()
                ' This wait is bounded as in ReceiveReport. DoEvents keeps the form responsive,
                ' which is why the caller disables all read buttons first.
                Do
                    Application.DoEvents()
                    rslowdown = rslowdown + 1
                    System.Threading.Thread.Sleep(1)
                Loop While rThread.ThreadState <> System.Threading.ThreadState.Stopped And rslowdown <= 20000
                If rThread.ThreadState = System.Threading.ThreadState.Running Then
                    rThread.Abort()
                    MessageBox.Show(RM.GetString("NoResponse", culture), RM.GetString("Timeout", culture))
                    Exit Sub
                End If
            Else
                If ReceiveReport() = False Then Exit Sub
            End If
            ' Status bytes &HE8 and &HF3 end the read without touching any field. Other values
            ' above &H80 fall through and are parsed as a card.
            If InData(2) > &H80 Then
                Dim Xvar As Byte
                Xvar = InData(2)
                If Xvar = &HE8 Then
                    Exit Sub
                ElseIf Xvar = &HF3 Then
                    Exit Sub
                End If
            End If
            ' Card types 1 and 2 get different beep pitches; other types give no beep.
            If InData(4) = 1 Then
                Console.Beep(2500, 100)
            ElseIf InData(4) = 2 Then
                Console.Beep(3500, 100)
            End If
            ' Reply layout: byte 4 is the card type, 5 the UID length and 6 the SAK; bytes 7–10
            ' are the four NUID bytes and 11–20 the UID; three five-byte groups follow at 21–25,
            ' 26–30 and 31–35. These fields persist after the read, and SAK is used again by the
            ' keystroke path.
            cardType = InData(4)
            UIDlen = InData(5)
            SAK = InData(6)
            NUID_Lo = InData(7)
            NUID_Hi = InData(8)
            NUID_Hr = InData(9)
            NUID_Hs = InData(10)
            UID(0) = InData(11)
            UID(1) = InData(12)
            UID(2) = InData(13)
            UID(3) = InData(14)
            UID(4) = InData(15)
            UID(5) = InData(16)
            UID(6) = InData(17)
            UID(7) = InData(18)
            UID(8) = InData(19)
            UID(9) = InData(20)
            CL1(1) = InData(21)
            CL1(2) = InData(22)
            CL1(3) = InData(23)
            CL1(4) = InData(24)
            CL1(5) = InData(25)
            CL2(1) = InData(26)
            CL2(2) = InData(27)
            CL2(3) = InData(28)
            CL2(4) = InData(29)
            CL2(5) = InData(30)
            CL3(1) = InData(31)
            CL3(2) = InData(32)
            CL3(3) = InData(33)
            CL3(4) = InData(34)
            CL3(5) = InData(35)
            ' Only bytes 0 and 1 are filled below, so each code is an unsigned 16-bit value built
            ' from two little-endian bytes. Example: UID 04 A1 34 56 gives lower code &HA104 =
            ' 41220 and upper code &H5634 = 22068.
            ReDim ProxBytesUL(0 To 3)

            If SAK = &H8 Or SAK = &H9 Or SAK = &H18 Or SAK = &H11 Or SAK = &H10 Or SAK = &H20 Or SAK = &H0 Then
                'Ultralight/Ultralight C or Classic
                ProxBytesUL(0) = UID(0)
                ProxBytesUL(1) = UID(1)
                ProxCodeL(FobToRead).Text = BitConverter.ToInt32(ProxBytesUL, 0).ToString
                ProxBytesUL(0) = UID(2)
                ProxBytesUL(1) = UID(3)
                ProxCodeU(FobToRead).Text = BitConverter.ToInt32(ProxBytesUL, 0).ToString
            Else
                'Desfire
                ProxBytesUL(0) = NUID_Lo
                ProxBytesUL(1) = NUID_Hi
                ProxCodeL(FobToRead).Text = BitConverter.ToInt32(ProxBytesUL, 0).ToString
                ProxBytesUL(0) = NUID_Hr
                ProxBytesUL(1) = NUID_Hs
                ProxCodeU(FobToRead).Text = BitConverter.ToInt32(ProxBytesUL, 0).ToString
            End If
            ' Combines the two codes into the card number as the keystroke path does. For the
            ' example above this gives &H5634A104 = 1446289668.
            ProxByteStrLong = BitConverter.GetBytes(CInt(ProxCodeL(FobToRead).Text))
            ReDim ProxByteStrShort(0 To 3)
            ProxByteStrShort(0) = ProxByteStrLong(0)
            If ProxByteStrLong.Count > 1 Then
                ProxByteStrShort(1) = ProxByteStrLong(1)
            End If
            ProxByteStrShort(2) = ProxBytesUL(0)
            If ProxBytesUL.Count > 1 Then
                ProxByteStrShort(3) = ProxBytesUL(1)
            End If
            Dim XConvert As UInt32
            XConvert = BitConverter.ToUInt32(ProxByteStrShort, 0)
            ProxCardNo(FobToRead).Text = XConvert.ToString
            updatedatList()
            UpdateView()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Leaving any of the twenty code boxes rebuilds the data list and view, with the wait cursor
    ''' shown.
    ''' </summary>
    Private Sub TBProxCodeL0_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TBProxCodeL0.LostFocus, TBProxCodeL1.LostFocus, TBProxCodeL2.LostFocus, TBProxCodeL3.LostFocus, TBProxCodeL4.LostFocus, TBProxCodeL5.LostFocus, TBProxCodeL6.LostFocus, TBProxCodeL7.LostFocus, TBProxCodeL8.LostFocus, TBProxCodeL9.LostFocus, TBProxCodeU0.LostFocus, TBProxCodeU1.LostFocus, TBProxCodeU2.LostFocus, TBProxCodeU3.LostFocus, TBProxCodeU4.LostFocus, TBProxCodeU5.LostFocus, TBProxCodeU6.LostFocus, TBProxCodeU7.LostFocus, TBProxCodeU8.LostFocus, TBProxCodeU9.LostFocus
        Me.Cursor = Cursors.WaitCursor
        updatedatList()
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LaCardNo0_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles LaCardNo0.KeyPress, LaCardNo1.KeyPress, LaCardNo2.KeyPress, LaCardNo3.KeyPress, LaCardNo4.KeyPress, LaCardNo5.KeyPress, LaCardNo6.KeyPress, LaCardNo7.KeyPress, LaCardNo8.KeyPress, LaCardNo9.KeyPress
        ' Accepts only backspace (8) and the digits '0'–'9' (48–57). Any other key is swallowed by
        ' setting Handled.
        If Asc(e.KeyChar) <> 8 Then
            If Asc(e.KeyChar) < 48 Or Asc(e.KeyChar) > 57 Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving a card number box rebuilds the list and view, as for the code boxes.
    ''' </summary>
    Private Sub TBProxUser_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles LaCardNo0.LostFocus, LaCardNo1.LostFocus, LaCardNo2.LostFocus, LaCardNo3.LostFocus, LaCardNo4.LostFocus, LaCardNo5.LostFocus, LaCardNo6.LostFocus, LaCardNo7.LostFocus, LaCardNo8.LostFocus, LaCardNo9.LostFocus
        Me.Cursor = Cursors.WaitCursor
        updatedatList()
        UpdateView()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub CBFobBytes_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBFobBytes.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' The four baud-rate items act as one exclusive group. Only VXSerialPort's rate property is
    ''' set here.
    ''' </summary>
    Private Sub ToolStripMenuItem115200_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem115200.Click
        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem19200.Checked = False
        ToolStripMenuItem115200.Checked = True
        VXSerialPort.BaudRate = 115200
    End Sub


    Private Sub mnuUploadProx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuUploadProx.Click
        ' The dialog collects the master code, firmware and panel type, seeded with the current
        ' values.
        Dim NewMcode As New MasterCode(RM, culture, Me.MasterCode, firmwareVersion, PanelType)
        Dim ok As Boolean = False
        Dim glrc As String = ""
        Dim Uploaded As Boolean = False
        Dim dataList = New List(Of Byte)
        ' Buttons stay disabled for the whole upload, and every exit path below calls
        ' EnableButtons.
        DisableButtons()
        updatedatList()
        UpdateView()
        NewMcode.ShowDialog()

        Dim XMastercode As String
        XMastercode = Trim(NewMcode.TBMasterCode.Text)
        ' Firmware and panel type are stored from the dialog even when the upload is then
        ' abandoned.
        firmwareVersion = NewMcode.CBFireware.SelectedIndex
        PanelType = NewMcode.CBType.SelectedIndex
        Dim c2 As Integer
        ' An empty master code counts as a cancel only while its box is enabled. With the box
        ' disabled, the upload goes on with an empty code.
        If Trim(XMastercode) = "" And NewMcode.TBMasterCode.Enabled Then
            NewMcode.Dispose()
            EnableButtons()
            Exit Sub
        End If
        NewMcode.Dispose()
        Me.MasterCode = XMastercode
        Me.Refresh()
        fVXSerial.InfoStatus = RM.GetString("Connecting", culture)
        UpdateView()
        Me.Cursor = Cursors.WaitCursor
        ' 4212 and 4312 panels are woken first, and a failed wake stops the upload.
        If mnu4212.Checked Or mnu4312.Checked Then
            Wake4212(ok)
            If ok = False Then
                MsgBox(RM.GetString("UploadErrorQ", culture))
                EnableButtons()
                Exit Sub
            End If
        End If
        glrc = "p"
        fVXSerial.SetSerialPort("LocalReceive")
        Dim MasterCodeFailed As Boolean
        Dim Xreply As Object
        ' glrc is handed to CheckMasterCode through an Object variable, and whatever that variable
        ' holds afterwards is copied back. A True result stops the upload.
        Xreply = glrc
        MasterCodeFailed = CheckMasterCode(Xreply)
        glrc = Xreply
        If MasterCodeFailed = True Then
            EnableButtons()
            Exit Sub
        End If

        ' serialTimer is stopped, and a 100 ms pause follows, before Upload4212Prox drives the
        ' transfer and the progress bar.
        serialTimer.Enabled = False
        Thread.Sleep(100)
        ToolStripProgressBar1.Maximum = 100
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = RM.GetString("UploadingProx", culture)
        infoToolStripStatusLabel.Text = fVXSerial.InfoStatus
        Upload4212Prox(Uploaded, dataList, c2)
        ' If Uploaded comes back False the upload ends. On success the progress bar and status
        ' texts are reset.
        If Uploaded = False Then
            EnableButtons()
            Exit Sub
        End If
        ToolStripProgressBar1.Value = 0
        fVXSerial.InfoStatus = ""
        ToolStripStatusLabel1.Text = ""
        UpdateView()
        EnableButtons()
        Exit Sub
    End Sub
End Class
