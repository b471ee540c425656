' Implements the form's menu actions: reopening recent data files, switching the interface
' language, choosing the serial baud rate, bulk-filling fields of the data-file lines, and
' building the 128 x 64 logo bitmap. All of them edit the shared data list held by fVXDatFiles,
' the settings list or the Logo1Pixels array, and then redraw through UpdateView or
' TabPage3.Refresh. The three auto-fill actions follow the same order: call updatedatList, check
' the range chosen in the combo boxes, ask for confirmation, rewrite a fixed-column field in each
' line, refresh, and clear the selections. Logo1Pixels is row-major, with index y * 128 + x.
Option Strict On
Option Explicit On
Imports System.Text
Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each recent-file item passes its own caption to OpenRecent, so the item's text must be the
    ''' full path of the file.
    ''' </summary>
    Private Sub mnuOR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOR1.Click
        OpenRecent(mnuOR1.Text)
    End Sub

    ''' <summary>
    ''' Opens the path through fVXDatFiles by setting DataFileName and then calling OpenDatFile,
    ''' which reports success as a Boolean; the status line, the recent list and the view are
    ''' updated from that result.
    ''' </summary>
    Private Sub OpenRecent(ByVal SentRecentFile As String)
        Dim OK As Boolean
        ' OpenDatFile reads the file named in DataFileName, so the old name is kept here and put
        ' back if the open fails.
        Dim PrevFile As String = fVXDatFiles.DataFileName
        fVXDatFiles.DataFileName = SentRecentFile
        OK = fVXDatFiles.OpenDatFile
        ' Runs whether or not the open succeeded.
        checkFileLength()
        If OK Then
            fVXSerial.InfoStatus = fVXDatFiles.DataFileName & " " & RM.GetString("OpenOK", culture)
            ' Only a file that opened is added to the recent list.
            UpdateRecentList(fVXDatFiles.DataFileName)
        Else
            fVXSerial.InfoStatus = RM.GetString("NoOpen", culture)
            ' After a failed open, DataFileName again names the file that was loaded before, so a
            ' later save does not go to the path that failed.
            fVXDatFiles.DataFileName = PrevFile
        End If
        UpdateView()
        ' Cleared only when the file was opened.
        If OK Then fVXDatFiles.FlagSaveRequired = False
    End Sub

    Private Sub mnuOR2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOR2.Click
        OpenRecent(mnuOR2.Text)
    End Sub
    Private Sub mnuOR3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOR3.Click
        OpenRecent(mnuOR3.Text)
    End Sub
    Private Sub mnuOR4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOR4.Click
        OpenRecent(mnuOR4.Text)
    End Sub

    Private Sub mnuOR5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOR5.Click
        OpenRecent(mnuOR5.Text)
    End Sub

    ''' <summary>
    ''' Both language handlers pass a two-letter code to AdjustLang and then tick only their own
    ''' menu item.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        Dim CurrentCultureName = "EN"
        AdjustLang(CurrentCultureName)
        EnglishToolStripMenuItem.Checked = True
        ItalianoToolStripMenuItem.Checked = False
    End Sub

    Private Sub ItalianoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianoToolStripMenuItem.Click
        Dim CurrentCultureName = "IT"
        AdjustLang(CurrentCultureName)
        EnglishToolStripMenuItem.Checked = False
        ItalianoToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Saves the language code to the settings file and then applies the culture. The data list is
    ''' flushed first, so edits on screen survive the rebuild that UpdateView does in the new
    ''' language.
    ''' </summary>
    Private Sub AdjustLang(ByVal LangCode As String)
        Dim OK As Boolean = False
        updatedatList()
        fVXSettings.UpdateListLine(LangCode, 0)      ' language
        OK = fVXSettings.CreateFile
        ' If the settings file cannot be written, the culture is left as it was and the view is
        ' not rebuilt.
        If Not OK Then
            MsgBox(RM.GetString("NoCreate", culture))
        Else
            adjustCulture()
            ' Rebuilds the code and prox user lists so their "Trade" entry is in the new language.
            ApartmentNameChange = True
            UpdateView()
        End If
    End Sub

    ''' <summary>
    ''' Each baud-rate handler unticks the other rate items, ticks its own and sets the port speed,
    ''' so one rate item is ticked at a time.
    ''' </summary>
    Private Sub ToolStripMenuItem2400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2400.Click
        ToolStripMenuItem19200.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem115200.Checked = False
        ToolStripMenuItem2400.Checked = True
        VXSerialPort.BaudRate = 2400
    End Sub

    Private Sub ToolStripMenuItem9600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9600.Click
        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem19200.Checked = False
        ToolStripMenuItem115200.Checked = False
        ToolStripMenuItem9600.Checked = True
        VXSerialPort.BaudRate = 9600
    End Sub

    Private Sub ToolStripMenuItem19200_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19200.Click
        ToolStripMenuItem2400.Checked = False
        ToolStripMenuItem9600.Checked = False
        ToolStripMenuItem115200.Checked = False
        ToolStripMenuItem19200.Checked = True
        VXSerialPort.BaudRate = 19200
    End Sub

    ''' <summary>
    ''' Flips the tick. The parent menus are then reopened, so the menu stays open after the click
    ''' and the user sees the new state.
    ''' </summary>
    Private Sub RemoveLettersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveLettersToolStripMenuItem.Click
        If RemoveLettersToolStripMenuItem.Checked Then
            RemoveLettersToolStripMenuItem.Checked = False
        Else
            RemoveLettersToolStripMenuItem.Checked = True
        End If
        UploadToolStripMenuItem.ShowDropDown()
        UploadOnlyBlockToolStripMenuItem.ShowDropDown()
    End Sub

    ''' <summary>
    ''' Writes the block number picked in AutoBlockID into every data line from the FromMemBlock row
    ''' to the ToMemBlock row, inclusive.
    ''' </summary>
    Private Sub StartBlockFillToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartBlockFillToolStripMenuItem4.Click
        Dim DR As System.Windows.Forms.DialogResult
        Dim tempString As String = ""
        Dim ErrMsg As Exception
        Dim StartPointBlock As Integer
        Dim StopPoint As Integer
        Dim Ctr As Integer
        Dim ErrMsg1 As Exception
        updatedatList()
        FromMemBlock.Text = FromMemBlock.Text
        ToMemBlock.Text = ToMemBlock.Text
        AutoBlockID.Text = AutoBlockID.Text
        ' All three combos need a selection, and the range must not run backwards; an empty or
        ' reversed range stops with the same message.
        If FromMemBlock.SelectedIndex = -1 Or ToMemBlock.SelectedIndex = -1 Or AutoBlockID.SelectedIndex = -1 Then
            MsgBox(RM.GetString("AutoBlockError", culture))
            Return
        End If

        If FromMemBlock.SelectedIndex > ToMemBlock.SelectedIndex Then
            MsgBox(RM.GetString("AutoBlockError", culture))
            Return
        End If

        ' Nothing is changed unless the user answers Yes.
        DR = MessageBox.Show(RM.GetString("AutoFillCheck", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Select Case DR
            Case DialogResult.Yes
                ' code for Yes event
            Case DialogResult.No
                Return
        End Select
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ErrMsg1
        End Try
        tempString = ""
        ' The loop is 1-based, and Ctr - 1 gives back the combo index. Combo index i therefore
        ' edits data line i.
        StartPointBlock = FromMemBlock.SelectedIndex + 1
        StopPoint = ToMemBlock.SelectedIndex + 1

        For Ctr = StartPointBlock To StopPoint
            Try
                tempString = fVXDatFiles(Ctr - 1)
                ' The block number is the combo's zero-based index, padded to 3 characters. The
                ' Mid statement writes only the first 2 of them into columns 13-14: index 5 gives
                ' "5 ", and index 12 gives "12".
                Mid(tempString, 13, 2) = AutoBlockID.SelectedIndex.ToString & Space(3 - AutoBlockID.SelectedIndex.ToString.Length)
                fVXDatFiles.UpdateListLine(tempString, Ctr - 1)
                tempString = ""
            Catch ErrMsg
                tempString = "                    LINE CORRUPTED  "
                fVXDatFiles.UpdateListLine(tempString, Ctr - 1)
                tempString = ""
            End Try
        Next
        UpdateView()
        ' The selections are cleared, so the next fill needs a fresh choice.
        FromMemBlock.SelectedIndex = -1
        ToMemBlock.SelectedIndex = -1
        AutoBlockID.SelectedIndex = -1
        Try
            Me.Cursor = Cursors.Default
        Catch ErrMsg1
        End Try

    End Sub

    ''' <summary>
    ''' Gives consecutive phone IDs to the data lines from the FromMemID row to the ToMemID row,
    ''' starting at the ID picked in FirstPhoneID, which is its index + 1.
    ''' </summary>
    Private Sub StartIDFillToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartIDFillToolStripMenuItem3.Click
        Dim DR As System.Windows.Forms.DialogResult
        Dim tempString As String = ""
        Dim Count As Integer
        Dim ErrMsg As Exception
        Dim StartPointBlock As Integer
        Dim StopPoint As Integer
        Dim Ctr As Integer
        Dim ErrMsg1 As Exception

        updatedatList()
        FromMemID.Text = FromMemID.Text
        ToMemID.Text = ToMemID.Text
        FirstPhoneID.Text = FirstPhoneID.Text

        If FromMemID.SelectedIndex = -1 Or ToMemID.SelectedIndex = -1 Or FirstPhoneID.SelectedIndex = -1 Then
            MsgBox(RM.GetString("AutoPhoneIDError", culture))
            Return
        End If

        If FromMemID.SelectedIndex > ToMemID.SelectedIndex Then
            MsgBox(RM.GetString("AutoPhoneIDError", culture))
            Return
        End If

        ' Count is the span minus one, so Count + first ID is the last ID that will be assigned.
        ' For example, rows 0 to 9 starting at ID 171 end at 180, which is allowed; starting at
        ' 172 would reach 181, which is refused.
        Count = ToMemID.SelectedIndex + 1 - (FromMemID.SelectedIndex + 1)
        If Count + (FirstPhoneID.SelectedIndex + 1) > 180 Then
            MsgBox(RM.GetString("AutoPhoneIDError1", culture))
            Return
        End If

        DR = MessageBox.Show(RM.GetString("AutoFillCheck", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Select Case DR
            Case DialogResult.Yes
                ' code for Yes event
            Case DialogResult.No
                Return
        End Select
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ErrMsg1
        End Try

        tempString = ""
        ' Count is reused as the running ID. It goes up once per line, so a line replaced by the
        ' corrupted placeholder still uses up an ID.
        Count = FirstPhoneID.SelectedIndex + 1
        StartPointBlock = FromMemID.SelectedIndex + 1
        StopPoint = ToMemID.SelectedIndex + 1
        For Ctr = StartPointBlock To StopPoint
            Try
                tempString = fVXDatFiles(Ctr - 1)
                ' The ID is left-aligned and space-padded into the 3 characters at columns 10-12.
                Mid(tempString, 10, 3) = Count.ToString & Space(3 - Count.ToString.Length)
                fVXDatFiles.UpdateListLine(tempString, Ctr - 1)
                tempString = ""
            Catch ErrMsg
                tempString = "                    LINE CORRUPTED  "
                fVXDatFiles.UpdateListLine(tempString, Ctr - 1)
                tempString = ""
            End Try
            Count = Count + 1
        Next
        UpdateView()
        FromMemID.SelectedIndex = -1
        ToMemID.SelectedIndex = -1
        FirstPhoneID.SelectedIndex = -1
        Try
            Me.Cursor = Cursors.Default
        Catch ErrMsg1
        End Try

    End Sub

    ''' <summary>
    ''' Numbers apartments across the chosen data lines. It starts from the number typed in
    ''' FromAptNo, steps by 1, or by 2 when Odds Or Evens Only is ticked, and keeps one letter
    ''' before or after the number.
    ''' </summary>
    Private Sub StartAptAutoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartAptAutoToolStripMenuItem2.Click
        Dim DR As System.Windows.Forms.DialogResult
        Dim tempString As String = ""
        Dim AptString As String
        Dim StartApt As Integer
        Dim AptPrefix As String = ""
        Dim AptSuffix As String = ""
        Dim Count As Integer
        Dim ErrMsg As Exception
        Dim StartPointBlock As Integer
        Dim StopPoint As Integer
        Dim Ctr As Integer
        Dim ErrMsg1 As Exception

        updatedatList()
        FromMemApt.Text = FromMemApt.Text
        ToMemApt.Text = ToMemApt.Text

        ' A leading non-digit becomes the prefix, or else a trailing non-digit becomes the suffix,
        ' and it is removed from the text box itself. "A12" leaves prefix "A" and text "12"; "12B"
        ' leaves suffix "B" and text "12". One-character input is left as it is.
        If FromAptNo.Text.Length > 1 Then
            If Not IsNumeric(Mid(FromAptNo.Text, 1, 1)) Then
                AptPrefix = Mid(FromAptNo.Text, 1, 1)
                FromAptNo.Text = Mid(FromAptNo.Text, 2, FromAptNo.Text.Length - 1)
            ElseIf Not IsNumeric(Mid(FromAptNo.Text, FromAptNo.Text.Length, 1)) Then
                AptSuffix = Mid(CStr(FromAptNo.Text(FromAptNo.Text.Length - 1)), 1)
                FromAptNo.Text = Mid(FromAptNo.Text, 1, FromAptNo.Text.Length - 1)
            Else
                If FromAptNo.Text.Length > 2 Then
                    If Mid(FromAptNo.Text, 1, 1) = "$" Then
                        AptPrefix = Mid(FromAptNo.Text, 2, 1)
                        FromAptNo.Text = Mid(FromAptNo.Text, 3, FromAptNo.Text.Length - 1)
                    End If
                End If
                If FromAptNo.Text.Length > 2 Then
                    If Mid(FromAptNo.Text, FromAptNo.Text.Length - 1, 1) = "$" Then
                        AptSuffix = Mid(CStr(FromAptNo.Text(FromAptNo.Text.Length - 1)), 1)
                        FromAptNo.Text = Mid(FromAptNo.Text, 1, FromAptNo.Text.Length - 2)
                    End If
                End If
            End If
        End If

        ' The range must be chosen, the number must not be blank, and From must not come after To.
        If FromMemApt.SelectedIndex = -1 Or ToMemApt.SelectedIndex = -1 Or Trim(FromAptNo.Text) = "" Then
            MsgBox(RM.GetString("AutoAptNoError", culture))
            Return
        End If

        If FromMemApt.SelectedIndex > ToMemApt.SelectedIndex Then
            MsgBox(RM.GetString("AutoAptNoError", culture))
            Return
        End If

        ' After the letter has been stripped, what is left must be numeric.
        If Not IsNumeric(Trim(FromAptNo.Text)) Then
            MsgBox(RM.GetString("AutoAptNoError1", culture))
            Return
        End If

        ' StartApt is really the last number the fill will write. For example, 101 over rows 0 to
        ' 4 with odds or evens gives 101 + 4 * 2 = 109. An overflow in CInt is reported as a bad
        ' number.
        If OddsOrEvensOnlyToolStripMenuItem.Checked Then
            Try
                StartApt = CInt(FromAptNo.Text) + ((ToMemApt.SelectedIndex - FromMemApt.SelectedIndex) * 2)
            Catch ErrMsg
                MsgBox(RM.GetString("AutoAptNoError1", culture))
                Return
            End Try
        Else
            Try
                StartApt = CInt(FromAptNo.Text) + (ToMemApt.SelectedIndex - FromMemApt.SelectedIndex)
            Catch ErrMsg
                MsgBox(RM.GetString("AutoAptNoError1", culture))
                Return
            End Try
        End If

        ' The last number has to fit the six-character field.
        If StartApt > 999999 Then
            MsgBox(RM.GetString("AutoAptNoError1", culture))
            Return
        End If

        DR = MessageBox.Show(RM.GetString("AutoFillCheck", culture), RM.GetString("FenmenexVX2x02", culture), MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        Select Case DR
            Case DialogResult.Yes
                ' code for Yes event
            Case DialogResult.No
                Return
        End Select
        Try
            Me.Cursor = Cursors.WaitCursor
        Catch ErrMsg1
        End Try

        tempString = ""
        Try
            ' Count holds the running apartment number, starting from the typed value.
            Count = CInt(FromAptNo.Text)
        Catch ErrMsg
            MsgBox(RM.GetString("AutoAptNoError1", culture))
            Return
        End Try

        StartPointBlock = FromMemApt.SelectedIndex + 1
        StopPoint = ToMemApt.SelectedIndex + 1

        For Ctr = StartPointBlock To StopPoint
            Try
                tempString = fVXDatFiles(Ctr - 1)
                AptString = AptPrefix.Trim & Count.ToString & AptSuffix.Trim
                ' Columns 4-9 receive the prefix, number and suffix. The padding is worked out
                ' from the digits only, and the Mid statement writes at most 6 characters: "A12"
                ' plus 4 spaces becomes "A12   ".
                Mid(tempString, 4, 6) = AptString & Space(6 - Count.ToString.Length)
                fVXDatFiles.UpdateListLine(tempString, Ctr - 1)
                tempString = ""
            Catch ErrMsg
                tempString = "                    LINE CORRUPTED  "
                fVXDatFiles.UpdateListLine(tempString, Ctr - 1)
                tempString = ""
            End Try
            ' A step of 2 keeps every number at the parity of the first one.
            If OddsOrEvensOnlyToolStripMenuItem.Checked Then
                Count = Count + 2
            Else
                Count = Count + 1
            End If
        Next
        UpdateView()
        ' The range and the typed number are cleared after the fill.
        FromMemApt.SelectedIndex = -1
        ToMemApt.SelectedIndex = -1
        FromAptNo.Text = ""

        Try
            Me.Cursor = Cursors.Default
        Catch ErrMsg1
        End Try
    End Sub

    ''' <summary>
    ''' Flips the tick and reopens the auto-fill menus, so the user sees the change without going
    ''' back through them.
    ''' </summary>
    Private Sub OddsOrEvensOnlyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OddsOrEvensOnlyToolStripMenuItem.Click
        If OddsOrEvensOnlyToolStripMenuItem.Checked Then
            OddsOrEvensOnlyToolStripMenuItem.Checked = False
        Else
            OddsOrEvensOnlyToolStripMenuItem.Checked = True
        End If
        mnuAutoFillName.ShowDropDown()
        ApartmentNoToolStripMenuItem.ShowDropDown()
    End Sub

    ''' <summary>
    ''' When a file is chosen, its path is kept in LogoFilePath and UpdatePixels turns it into logo
    ''' pixels.
    ''' </summary>
    Private Sub BuLogo1Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuLogo1Import.Click
        If ImageOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            LogoFilePath = ImageOpenFileDialog.FileName
            UpdatePixels()
        End If

    End Sub
    ''' <summary>
    ''' Loads the image at LogoFilePath, scales it into a 128 x 64 canvas while keeping its aspect
    ''' ratio, shows the scaled copy in PictureBox2, and thresholds each canvas pixel into
    ''' Logo1Pixels. Any failure, such as a file that is not an image, shows the ImageError message.
    ''' </summary>
    Private Sub UpdatePixels()
        Dim ctr As Integer
        Dim aGraphic As Graphics
        Dim ratio As Single
        Dim rgb As Color
        Dim bmpTmp As Bitmap
        Dim y As Integer
        Dim x As Integer
        Dim ImageWidth As Integer
        Dim ImageHeight As Integer
        Dim ErrMsg As Exception
        Try
            Logo1Image = New Bitmap(LogoFilePath)
            ImageWidth = 128
            ImageHeight = 64
            bmpTmp = New Bitmap(ImageWidth, ImageHeight)
            ' The image is first fitted to the 128 width, and then to the 64 height if it would be
            ' too tall. For example, 256 x 256 gives 128 x 128 at ratio 0.5, so the ratio becomes
            ' 64 / 256 = 0.25 and the result is 64 x 64.
            ratio = CSng(ImageWidth / Logo1Image.Width)
            ImageHeight = CInt(Logo1Image.Height * ratio)
            ImageWidth = CInt(Logo1Image.Width * ratio)
            If ImageHeight > 64 Then
                ImageHeight = 64
                ratio = CSng(ImageHeight / Logo1Image.Height)
                ImageHeight = CInt(Logo1Image.Height * ratio)
                ImageWidth = CInt(Logo1Image.Width * ratio)
            End If
            ' The scaled image is drawn at the top-left corner. The rest of the new canvas stays
            ' fully transparent, so the alpha test below turns it off.
            aGraphic = Graphics.FromImage(bmpTmp)
            aGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            aGraphic.DrawImage(Logo1Image, New Rectangle(0, 0, ImageWidth, ImageHeight), New Rectangle(0, 0, Logo1Image.Width, Logo1Image.Height), GraphicsUnit.Pixel)
            aGraphic.Dispose()
            ' PictureBox2 gets a copy because bmpTmp is disposed further down.
            PictureBox2.Image = New Bitmap(bmpTmp)
            ctr = 0
            ' The loops walk row by row, so ctr ends as y * 128 + x, the same layout the text and
            ' mouse editors use.
            For y = 0 To bmpTmp.Height - 1
                For x = 0 To bmpTmp.Width - 1
                    rgb = bmpTmp.GetPixel(x, y)
                    ' A pixel is off when all three channels are lighter than the TrackBar1
                    ' threshold, or when it is almost transparent. Raising the trackbar therefore
                    ' turns more of the image on.
                    If rgb.R > TrackBar1.Value And rgb.G > TrackBar1.Value And rgb.B > TrackBar1.Value Then
                        Logo1Pixels(ctr) = False
                    ElseIf rgb.A < 30 Then
                        Logo1Pixels(ctr) = False
                    Else
                        Logo1Pixels(ctr) = True
                    End If
                    ctr = ctr + 1
                Next
            Next
            Logo1Image.Dispose()
            bmpTmp.Dispose()
            TabPage3.Refresh()
        Catch ErrMsg
            MsgBox(RM.GetString("ImageError", culture))
        End Try
    End Sub

    ''' <summary>
    ''' Draws a string into Logo1Pixels with one of two bitmap fonts: 8 rows when SmallText is set,
    ''' otherwise 16 rows. It starts at a screen position in the logo editor, and each glyph follows
    ''' directly after the columns drawn for the one before it.
    ''' </summary>
    Private Sub LogoTextPixelUpdate(ByVal StringPix As String, ByVal ShowPositionX As Integer, ByVal ShowPositionY As Integer, ByVal SmallText As Boolean)
        Dim Chars As Char
        Dim BArray As BitArray
        Dim BLOGO() As Byte
        Dim Pos As Integer
        Dim ArrayLengths As Integer
        Dim YPOS As Integer
        Dim XPOS As Integer
        Dim BXFont As List(Of Byte) = New List(Of Byte)
        Dim BXFontGR As List(Of Byte) = New List(Of Byte)
        Pos = 0
        ReDim BLOGO(0)
        ' Screen cells are 5 pixels wide with a 5 pixel margin. Position (25, 15) maps to column
        ' 4, row 2, index 260. Integer division truncates toward zero, so positions 1 to 9 on an
        ' axis all map to cell 0. The text starts inside the 128 x 64 cells and keeps its 8 or 16
        ' rows above the bottom edge.
        YPOS = (ShowPositionY - 5) \ 5
        XPOS = (ShowPositionX - 5) \ 5
        Pos = XPOS + (YPOS * 128)
        If XPOS > 127 Or YPOS > 64 - If(SmallText, 8, 16) Then Exit Sub
        If Pos < 0 Then Exit Sub
        If SmallText Then
            ' Each character's column bytes are fetched into BXFont and drawn one column at a
            ' time.
            For ChCtr1 = 1 To StringPix.Length
                Chars = CChar(Mid(StringPix, ChCtr1, 1))
                Font_Arial8x6(Chars, BXFont)
                ArrayLengths = 0
                For Ctr = 0 To BXFont.Count - 1
                    ' &HAA ends a glyph's column list, and text stops at the right edge. Each byte
                    ' is one 8-pixel column with bit 0 at the top, and bit * 128 steps one row down.
                    If BXFont(Ctr) = &HAA Or (Pos + Ctr) \ 128 > YPOS Then
                        Exit For
                    Else
                        BLOGO(0) = CByte(BXFont(Ctr))
                        BArray = New BitArray(BLOGO)
                        For bit = 0 To 7
                            If BArray(bit) Then
                                ' A cleared bit turns its pixel off, so text overwrites whatever
                                ' was under its 8-row band instead of merging with it.
                                Logo1Pixels(Pos + Ctr + (bit * 128)) = True
                            Else
                                Logo1Pixels(Pos + Ctr + (bit * 128)) = False
                            End If
                        Next
                        ArrayLengths = ArrayLengths + 1
                    End If
                Next
                ' Pos moves on by the number of columns drawn. A glyph with 5 columns before &HAA
                ' moves the next character 5 pixels to the right.
                Pos = Pos + ArrayLengths
                If Pos > 8192 Then Exit Sub
                ' The list is emptied before the next character is fetched into it.
                BXFont.Clear()
            Next
        Else
            For ChCtr1 = 1 To StringPix.Length
                Chars = CChar(Mid(StringPix, ChCtr1, 1))
                ' The large font gives two parallel lists: BXFont holds rows 0-7 of each column
                ' and BXFontGR holds rows 8-15. Only BXFont is checked for the &HAA end marker, so
                ' BXFontGR needs at least as many entries.
                Font_Tahoma16x18(Chars, BXFont, BXFontGR)
                ArrayLengths = 0
                For Ctr = 0 To BXFont.Count - 1
                    If BXFont(Ctr) = &HAA Or (Pos + Ctr) \ 128 > YPOS Then
                        Exit For
                    Else
                        BLOGO(0) = CByte(BXFont(Ctr))
                        BArray = New BitArray(BLOGO)
                        For bit = 0 To 7
                            If BArray(bit) Then
                                Logo1Pixels(Pos + Ctr + (bit * 128)) = True
                            Else
                                Logo1Pixels(Pos + Ctr + (bit * 128)) = False
                            End If
                        Next
                        ' The lower byte is written 8 rows further down, which is 128 * 8 = 1024
                        ' indices after the upper one.
                        BLOGO(0) = CByte(BXFontGR(Ctr))
                        BArray = New BitArray(BLOGO)

                        For bit = 0 To 7
                            If BArray(bit) Then
                                Logo1Pixels(Pos + Ctr + ((bit * 128) + (128 * 8))) = True
                            Else
                                Logo1Pixels(Pos + Ctr + ((bit * 128) + (128 * 8))) = False
                            End If
                        Next

                        ArrayLengths = ArrayLengths + 1
                    End If
                Next
                Pos = Pos + ArrayLengths
                If Pos > 8192 Then Exit Sub
                BXFont.Clear()
                BXFontGR.Clear()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns a mouse position in the logo editor into one Logo1Pixels index, changes that pixel,
    ''' and redraws the tab.
    ''' </summary>
    Private Sub Logo1PixelUpdate(ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim px, py As Integer
        Dim Pixel As Integer
        px = e.X
        py = e.Y
        Pixel = (py - 5) \ 5
        ' This uses the same cell mapping as text placement (columns at x 5 to 644), and a click
        ' flips one pixel, except that the erase tools only clear.
        Pixel = (px - 5) \ 5 + (Pixel * 128)
        ' The px limit keeps the column within 0-127: x 644 gives column 127, while 645 would give
        ' 128 and wrap onto the next row. Clicks at y 0 or less give a negative row and are
        ' rejected by the check after this one.
        If Pixel > 8191 Or px < 1 Or px > 644 Then Exit Sub
        If Pixel < 0 Then Exit Sub
        If Logo1Pixels(Pixel) Then
            Logo1Pixels(Pixel) = False
        ElseIf Not (CBErase.Checked Or CBEBox.Checked) Then
            Logo1Pixels(Pixel) = True
        End If
        TabPage3.Refresh()
    End Sub

End Class
