Imports System.IO

Partial Public Class mainForm

    ''' <summary>
    ''' Builds the form as the designer lays it out, then joins the row controls into the arrays the
    ''' code indexes (rows 0 to 9 of each tab) and creates the buffers and data objects.
    ''' </summary>
    Public Sub New()
        ' The designer ticks RBEditBySiteUserCode, whose handler tests ProxCardNo(0), so the array
        ' has to exist before InitializeComponent runs.
        ProxCardNo = New TextBox(9) {}
        InitializeComponent()

        IDTB = {TBID0, TBID1, TBID2, TBID3, TBID4, TBID5, TBID6, TBID7, TBID8, TBID9}
        AptNoTB = {TBAptNo0, TBAptNo1, TBAptNo2, TBAptNo3, TBAptNo4, TBAptNo5, TBAptNo6, TBAptNo7, TBAptNo8, TBAptNo9}
        PhoneIDTB = {TBPhoneID0, TBPhoneID1, TBPhoneID2, TBPhoneID3, TBPhoneID4, TBPhoneID5, TBPhoneID6, TBPhoneID7, TBPhoneID8, TBPhoneID9}
        BlockIDTB = {TBBlockID0, TBBlockID1, TBBlockID2, TBBlockID3, TBBlockID4, TBBlockID5, TBBlockID6, TBBlockID7, TBBlockID8, TBBlockID9}
        AccessCodeTB = {TBAccessCode0, TBAccessCode1, TBAccessCode2, TBAccessCode3, TBAccessCode4, TBAccessCode5, TBAccessCode6, TBAccessCode7, TBAccessCode8, TBAccessCode9}
        NameTB = {TBName0, TBName1, TBName2, TBName3, TBName4, TBName5, TBName6, TBName7, TBName8, TBName9}
        FloorTB = {TBFloor0, TBFloor1, TBFloor2, TBFloor3, TBFloor4, TBFloor5, TBFloor6, TBFloor7, TBFloor8, TBFloor9}
        AptEnabled = {CBAptEnable0, CBAptEnable1, CBAptEnable2, CBAptEnable3, CBAptEnable4, CBAptEnable5, CBAptEnable6, CBAptEnable7, CBAptEnable8, CBAptEnable9}
        LiftDoor1 = {CBDoor1Lift0, CBDoor1Lift1, CBDoor1Lift2, CBDoor1Lift3, CBDoor1Lift4, CBDoor1Lift5, CBDoor1Lift6, CBDoor1Lift7, CBDoor1Lift8, CBDoor1Lift9}
        LiftDoor2 = {CBDoor2Lift0, CBDoor2Lift1, CBDoor2Lift2, CBDoor2Lift3, CBDoor2Lift4, CBDoor2Lift5, CBDoor2Lift6, CBDoor2Lift7, CBDoor2Lift8, CBDoor2Lift9}
        LiftDoor3 = {CBDoor3Lift0, CBDoor3Lift1, CBDoor3Lift2, CBDoor3Lift3, CBDoor3Lift4, CBDoor3Lift5, CBDoor3Lift6, CBDoor3Lift7, CBDoor3Lift8, CBDoor3Lift9}
        LiftDoor4 = {CBDoor4Lift0, CBDoor4Lift1, CBDoor4Lift2, CBDoor4Lift3, CBDoor4Lift4, CBDoor4Lift5, CBDoor4Lift6, CBDoor4Lift7, CBDoor4Lift8, CBDoor4Lift9}
        LiftDoor5 = {CBDoor5Lift0, CBDoor5Lift1, CBDoor5Lift2, CBDoor5Lift3, CBDoor5Lift4, CBDoor5Lift5, CBDoor5Lift6, CBDoor5Lift7, CBDoor5Lift8, CBDoor5Lift9}
        LiftDoor6 = {CBDoor6Lift0, CBDoor6Lift1, CBDoor6Lift2, CBDoor6Lift3, CBDoor6Lift4, CBDoor6Lift5, CBDoor6Lift6, CBDoor6Lift7, CBDoor6Lift8, CBDoor6Lift9}
        LiftDoor7 = {CBDoor7Lift0, CBDoor7Lift1, CBDoor7Lift2, CBDoor7Lift3, CBDoor7Lift4, CBDoor7Lift5, CBDoor7Lift6, CBDoor7Lift7, CBDoor7Lift8, CBDoor7Lift9}
        LiftDoor8 = {CBDoor8Lift0, CBDoor8Lift1, CBDoor8Lift2, CBDoor8Lift3, CBDoor8Lift4, CBDoor8Lift5, CBDoor8Lift6, CBDoor8Lift7, CBDoor8Lift8, CBDoor8Lift9}
        LiftDoor9 = {CBDoor9Lift0, CBDoor9Lift1, CBDoor9Lift2, CBDoor9Lift3, CBDoor9Lift4, CBDoor9Lift5, CBDoor9Lift6, CBDoor9Lift7, CBDoor9Lift8, CBDoor9Lift9}
        LiftDoor10 = {CBDoor10Lift0, CBDoor10Lift1, CBDoor10Lift2, CBDoor10Lift3, CBDoor10Lift4, CBDoor10Lift5, CBDoor10Lift6, CBDoor10Lift7, CBDoor10Lift8, CBDoor10Lift9}
        LiftDoor11 = {CBDoor11Lift0, CBDoor11Lift1, CBDoor11Lift2, CBDoor11Lift3, CBDoor11Lift4, CBDoor11Lift5, CBDoor11Lift6, CBDoor11Lift7, CBDoor11Lift8, CBDoor11Lift9}
        LiftDoor12 = {CBDoor12Lift0, CBDoor12Lift1, CBDoor12Lift2, CBDoor12Lift3, CBDoor12Lift4, CBDoor12Lift5, CBDoor12Lift6, CBDoor12Lift7, CBDoor12Lift8, CBDoor12Lift9}
        LiftDoor13 = {CBDoor13Lift0, CBDoor13Lift1, CBDoor13Lift2, CBDoor13Lift3, CBDoor13Lift4, CBDoor13Lift5, CBDoor13Lift6, CBDoor13Lift7, CBDoor13Lift8, CBDoor13Lift9}
        LiftDoor14 = {CBDoor14Lift0, CBDoor14Lift1, CBDoor14Lift2, CBDoor14Lift3, CBDoor14Lift4, CBDoor14Lift5, CBDoor14Lift6, CBDoor14Lift7, CBDoor14Lift8, CBDoor14Lift9}
        LiftDoor15 = {CBDoor15Lift0, CBDoor15Lift1, CBDoor15Lift2, CBDoor15Lift3, CBDoor15Lift4, CBDoor15Lift5, CBDoor15Lift6, CBDoor15Lift7, CBDoor15Lift8, CBDoor15Lift9}
        LiftDoor16 = {CBDoor16Lift0, CBDoor16Lift1, CBDoor16Lift2, CBDoor16Lift3, CBDoor16Lift4, CBDoor16Lift5, CBDoor16Lift6, CBDoor16Lift7, CBDoor16Lift8, CBDoor16Lift9}
        CodeID = {TBCodeMem0, TBCodeMem1, TBCodeMem2, TBCodeMem3, TBCodeMem4, TBCodeMem5, TBCodeMem6, TBCodeMem7, TBCodeMem8, TBCodeMem9}
        CodeUser = {CBCodeUser0, CBCodeUser1, CBCodeUser2, CBCodeUser3, CBCodeUser4, CBCodeUser5, CBCodeUser6, CBCodeUser7, CBCodeUser8, CBCodeUser9}
        CodeCode = {TBCodeCode0, TBCodeCode1, TBCodeCode2, TBCodeCode3, TBCodeCode4, TBCodeCode5, TBCodeCode6, TBCodeCode7, TBCodeCode8, TBCodeCode9}
        CodeEnable = {TBCodeEnable0, TBCodeEnable1, TBCodeEnable2, TBCodeEnable3, TBCodeEnable4, TBCodeEnable5, TBCodeEnable6, TBCodeEnable7, TBCodeEnable8, TBCodeEnable9}
        CodeApt = {LaCodeApt0, LaCodeApt1, LaCodeApt2, LaCodeApt3, LaCodeApt4, LaCodeApt5, LaCodeApt6, LaCodeApt7, LaCodeApt8, LaCodeApt9}
        CodeClear = {BuCodeClear0, BuCodeClear1, BuCodeClear2, BuCodeClear3, BuCodeClear4, BuCodeClear5, BuCodeClear6, BuCodeClear7, BuCodeClear8, BuCodeClear9}
        ProxID = {TBProxID0, TBProxID1, TBProxID2, TBProxID3, TBProxID4, TBProxID5, TBProxID6, TBProxID7, TBProxID8, TBProxID9}
        ProxUser = {CBProxUser0, CBProxUser1, CBProxUser2, CBProxUser3, CBProxUser4, CBProxUser5, CBProxUser6, CBProxUser7, CBProxUser8, CBProxUser9}
        ProxCodeU = {TBProxCodeU0, TBProxCodeU1, TBProxCodeU2, TBProxCodeU3, TBProxCodeU4, TBProxCodeU5, TBProxCodeU6, TBProxCodeU7, TBProxCodeU8, TBProxCodeU9}
        ProxCodeL = {TBProxCodeL0, TBProxCodeL1, TBProxCodeL2, TBProxCodeL3, TBProxCodeL4, TBProxCodeL5, TBProxCodeL6, TBProxCodeL7, TBProxCodeL8, TBProxCodeL9}
        ProxEnable = {CBProxEnable0, CBProxEnable1, CBProxEnable2, CBProxEnable3, CBProxEnable4, CBProxEnable5, CBProxEnable6, CBProxEnable7, CBProxEnable8, CBProxEnable9}
        ProxW26 = {La26Wiegand0, La26Wiegand1, La26Wiegand2, La26Wiegand3, La26Wiegand4, La26Wiegand5, La26Wiegand6, La26Wiegand7, La26Wiegand8, La26Wiegand9}
        ProxCardNo = {LaCardNo0, LaCardNo1, LaCardNo2, LaCardNo3, LaCardNo4, LaCardNo5, LaCardNo6, LaCardNo7, LaCardNo8, LaCardNo9}
        ProxFobRead = {BUFobRead0, BUFobRead1, BUFobRead2, BUFobRead3, BUFobRead4, BUFobRead5, BUFobRead6, BUFobRead7, BUFobRead8, BUFobRead9}
        ProxApt = {LaProxApt0, LaProxApt1, LaProxApt2, LaProxApt3, LaProxApt4, LaProxApt5, LaProxApt6, LaProxApt7, LaProxApt8, LaProxApt9}
        ProxAccessCode = {TBProxAccessCode0, TBProxAccessCode1, TBProxAccessCode2, TBProxAccessCode3, TBProxAccessCode4, TBProxAccessCode5, TBProxAccessCode6, TBProxAccessCode7, TBProxAccessCode8, TBProxAccessCode9}
        ProxClear = {BuClearProx0, BuClearProx1, BuClearProx2, BuClearProx3, BuClearProx4, BuClearProx5, BuClearProx6, BuClearProx7, BuClearProx8, BuClearProx9}
        ProxUserText = {TBProxUser0, TBProxUser1, TBProxUser2, TBProxUser3, TBProxUser4, TBProxUser5, TBProxUser6, TBProxUser7, TBProxUser8, TBProxUser9}

        ' The UIM-138 aux line modes are kept in the data as 1 to 9.
        For Each AuxMode As ComboBox In {CBAux1Mode, CBAux2Mode, CBAux3Mode, CBAux4Mode, CBAux5Mode, CBAuxOMode}
            For Mode As Integer = 1 To 9
                AuxMode.Items.Add(Mode.ToString())
            Next
        Next
        ' The Auto Fill ranges pick memories 1 to 998 by list position; phone IDs start at 1, block
        ' IDs at 0 (the block fill writes the list position), as in the Save Block list.
        Dim Memories As Object() = Enumerable.Range(1, 998).Select(Function(Memory) CObj(Memory.ToString())).ToArray()
        For Each Range As ToolStripComboBox In {FromMemApt, ToMemApt, FromMemID, ToMemID, FromMemBlock, ToMemBlock, mnuMemFromName, mnuToMemName, CBFloorAutoFrom, CBFloorAutoTo}
            Range.Items.AddRange(Memories)
        Next
        FirstPhoneID.Items.AddRange(Memories.Take(180).ToArray())
        AutoBlockID.Items.AddRange(ToolStripBlockSave.Items.Cast(Of Object).ToArray())
        CBFloorAutoNo.Items.AddRange(Enumerable.Range(0, 256).Select(Function(Floor) CObj(Floor.ToString())).ToArray())

        Logo1Pixels = New Boolean(8192) {}
        Logo1HorizontalPixels = New Boolean(128) {}
        Logo1VerticalPixels = New Boolean(64) {}
        OutData = New Byte(64) {}
        InData = New Byte(64) {}
        UID = New Byte(9) {}
        CL1 = New Byte(5) {}
        CL2 = New Byte(5) {}
        CL3 = New Byte(5) {}
        ' The USB card reader is a PIC18 (HidPIC18) HID device. The code names no IDs, so these are
        ' Microchip's vendor ID and the product ID of its generic HID firmware.
        NumericVID = &H4D8
        NumericPID = &H3F

        fVXSettings = New VXdatFiles
        fVXSettings.DataFileName = SettingsFileName()
        fVXSettings.OpenDatFile()
        fVXDatFiles = New VXdatFiles
        fVXSerial = New VXSerial(Me)
    End Sub

    ''' <summary>
    ''' The settings file lives in the user's application data folder, where the program can write
    ''' it; the first start copies there the default that ships beside the program.
    ''' </summary>
    Private Function SettingsFileName() As String
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "VX2X02PC")
        Dim fileName As String = Path.Combine(folder, "Settings.txt")
        If Not File.Exists(fileName) Then
            Directory.CreateDirectory(folder)
            File.Copy(Path.Combine(Path.GetDirectoryName(GetType(mainForm).Assembly.Location), "Settings.txt"), fileName)
        End If
        Return fileName
    End Function

    ''' <summary>
    ''' Sets SystemType from the ticked System menu item and, when the model has changed, shows the
    ''' tab pages, settings rows and menu items that belong to it.
    ''' </summary>
    Private Sub UpdateSystem()
        Dim NewType As String = "2202"
        If mnuVX2300.Checked Then
            NewType = "2300"
        ElseIf mnuUIM138.Checked Then
            NewType = "UIM-138"
        ElseIf mnu4212.Checked Then
            NewType = "4212"
        ElseIf mnu4312.Checked Then
            NewType = "4312"
        ElseIf mnu4283.Checked Then
            NewType = "4283"
        ElseIf mnu4384.Checked Then
            NewType = "4384"
        ElseIf mnuCST2310.Checked Then
            NewType = "CST2310"
        ElseIf mnuCST2210.Checked Then
            NewType = "CST2210"
        ElseIf mnu2216.Checked Then
            NewType = "2216"
        ElseIf mnu2216R1.Checked Then
            NewType = "2216R1"
        End If
        If NewType = SystemType Then Exit Sub
        SystemType = NewType

        Dim Is4x12 As Boolean = (SystemType = "4212" Or SystemType = "4312")
        Dim Is4x84 As Boolean = (SystemType = "4283" Or SystemType = "4384")
        Dim IsCST As Boolean = (SystemType = "CST2310" Or SystemType = "CST2210")

        ' Rows of the 4283/4384/CST page, in the order the page lists them, and the models that have each.
        Dim Rows4284 As Label() = {LaDoorNo4283, LaDoorMode4283, LaDoorCode, LaMasterSlave4283, LaLock4283, LaSpeech4283, LaMasterCode4283, LaPrimaryCamera, LaAlarms, LaCallingMode, LaLanguage2310, LaFobBytes4283, LaWiegand4283, LaProxType4283, LaDeviceID, LaTransferID, LaDisableDoorCalls, LaIsolation}
        Dim Inputs4284 As Control() = {CBDoorNo4283, CBDoorMode4283, CBDoorCode, CBMasterSlave4283, TBLock4283, TBSpeech4283, TBMasterCode4283, CBPrimaryCamera, CBAlarms, CBCallingMode, CBLanguage2310, CBFobBytes4283, CBWiegand4283, CBProxType4283, NUDDeviceID, NUDTransferID, CBDisableDoorCalls, CBIsolation}
        Dim Models4284 As String() = {"4283 4384", "4283 4384 CST2310 CST2210", "4283 CST2210", "4283 CST2210", "4283 4384", "4283 4384 CST2310 CST2210", "4283 4384 CST2310 CST2210", "4384", "CST2310 CST2210", "CST2310 CST2210", "CST2210", "4283 4384", "4283", "4283", "CST2210", "CST2210", "CST2210", "CST2210"}
        ' The Master/Slave list has None first for CST2210 and the calling-mode list a third mode for
        ' CST2310, as adjustCulture builds them for the model ticked at start.
        CBMasterSlave4283.Items.Clear()
        If SystemType = "CST2210" Then CBMasterSlave4283.Items.Add(RM.GetString("None", culture))
        CBMasterSlave4283.Items.Add(RM.GetString("Master", culture))
        CBMasterSlave4283.Items.Add(RM.GetString("Slave", culture))
        If SystemType = "CST2310" And CBCallingMode.Items.Count = 2 Then CBCallingMode.Items.Add(RM.GetString("ByNameorAptNo", culture))
        If SystemType <> "CST2310" And CBCallingMode.Items.Count = 3 Then CBCallingMode.Items.RemoveAt(2)
        Bu2210DateTime.Visible = (SystemType = "CST2210")
        For Row As Integer = 0 To Rows4284.Length - 1
            Rows4284(Row).Enabled = Models4284(Row).Split(" "c).Contains(SystemType)
            Rows4284(Row).Visible = Rows4284(Row).Enabled
            Inputs4284(Row).Visible = Rows4284(Row).Enabled
        Next
        Show4284Settings()
        La4212LockCommand.Enabled = (SystemType <> "4312")
        La4312BellUser.Enabled = (SystemType = "4312")
        LaLCDContrast.Enabled = (SystemType = "4312")
        GB4312Volumes.Visible = (SystemType = "4312")
        For Each Only4312 As Control In {La4312TimeFormat, CB4312TimeFormat, CB4312DST, CB4312TradeEnable, CBLeadingZeroApt}
            Only4312.Visible = (SystemType = "4312")
        Next
        Show4x12Settings()
        ' Only the 4212/4312 keep the apartment enable flag; the 4284 note is for 4283/4384.
        LaAptEnable.Enabled = Is4x12
        For Row As Integer = 0 To 9
            AptEnabled(Row).Enabled = Is4x12
        Next
        La4284Info.Visible = Is4x84

        ' Hidden while the pages change, so the tab change events write nothing of the old model's
        ' screen into the new model's data.
        TabControl1.Visible = False
        TabControl1.TabPages.Clear()
        If Is4x12 Then
            ' The security level decides whether codes and cards have a page each or share one.
            CBSecurityLevel_SelectedIndexChanged(Me, EventArgs.Empty)
        ElseIf Is4x84 Then
            TabControl1.TabPages.AddRange({TabPage8, TabPage2, TabPage7})
        ElseIf IsCST Then
            TabControl1.TabPages.AddRange({TabPage8, TabPage2})
        ElseIf SystemType = "UIM-138" Then
            TabControl1.TabPages.AddRange({TabPage4, TabPage2})
        ElseIf SystemType = "2216R1" Then
            TabControl1.TabPages.AddRange({TabPage10, TabPage2})
        ElseIf SystemType = "2216" Then
            TabControl1.TabPages.Add(TabPage2)
        Else
            TabControl1.TabPages.AddRange({TabPage1, TabPage2})
        End If
        If Debug_EN Then TabControl1.TabPages.Add(TabPage9)
        TabControl1.Visible = True

        ' Apartment, code, card and logo transfers of their own are 4212/4312 ones; the internal
        ' card list is 4283's; the 2216 uploads have no block mode.
        mnuUploadApartments.Visible = Is4x12
        mnuDownloadApartments.Visible = Is4x12
        mnuUploadLogo.Visible = Is4x12
        mnuDownloadLogo.Visible = Is4x12
        If Not Is4x12 Then
            mnuUploadCode.Visible = False
            mnuUploadProx.Visible = False
            mnuUploadCodeProx.Visible = False
            mnuDownloadCodes.Visible = False
            mnuDownloadCodesProx.Visible = False
            mnuDownloadProx.Visible = False
        End If
        DownloadInternalProxToolStripMenuItem.Visible = (SystemType = "4283")
        UploadOnlyBlockToolStripMenuItem.Visible = Not SystemType.StartsWith("2216")
        SortToolStripMenuItem.Enabled = (SystemType <> "4212")
        UpdateMode()
    End Sub

    ''' <summary>
    ''' Small logo text: adds one byte per pixel column of the character, 8 pixels high (bit 0 at the
    ''' top), then a blank column and the &amp;HAA end mark.
    ''' </summary>
    Private Sub Font_Arial8x6(ByVal Character As Char, ByVal Columns As List(Of Byte))
        For Each Column As Integer In GlyphColumns(Character, "Arial", 8)
            Columns.Add(CByte(Column))
        Next
        Columns.Add(&HAA)
    End Sub

    ''' <summary>
    ''' Large logo text: the same for a character 16 pixels high, rows 0 to 7 in Upper and rows 8 to 15
    ''' in Lower.
    ''' </summary>
    Private Sub Font_Tahoma16x18(ByVal Character As Char, ByVal Upper As List(Of Byte), ByVal Lower As List(Of Byte))
        For Each Column As Integer In GlyphColumns(Character, "Tahoma", 16)
            Upper.Add(CByte(Column And &HFF))
            Lower.Add(CByte(Column >> 8))
        Next
        Upper.Add(&HAA)
        Lower.Add(0)
    End Sub

    ''' <summary>
    ''' Draws the character and returns its inked columns and one blank column, each as a bit mask with
    ''' bit n for row n; a blank character gives a third of Height blank columns. The font is scaled so
    ''' that capitals and ascenders (measured on "Hd") fill the top seven eighths of the rows, from row
    ''' 0, and descenders the rest. Mono draws text anti-aliased whatever the rendering hint, so a
    ''' pixel counts as ink from about a third dark, which keeps thin strokes at 8 rows.
    ''' </summary>
    Private Function GlyphColumns(ByVal Character As Char, ByVal FontName As String, ByVal Height As Integer) As List(Of Integer)
        Dim Columns As New List(Of Integer)
        ' "Hd" drawn 100 pixels high, 50 pixels down: its inked rows give the scale and the top row.
        Using Family As New FontFamily(FontName), Reference As Bitmap = DrawGlyph("Hd", Family, 100, 50, 300, 250)
            Dim InkTop As Integer = -1
            Dim InkBottom As Integer
            For Y As Integer = 0 To Reference.Height - 1
                For X As Integer = 0 To Reference.Width - 1
                    If Reference.GetPixel(X, Y).GetBrightness() < 0.5 Then
                        If InkTop < 0 Then InkTop = Y
                        InkBottom = Y
                    End If
                Next
            Next
            Dim EmSize As Single = CSng(Height * 7 / 8 * 100 / (InkBottom - InkTop + 1))
            Using Glyph As Bitmap = DrawGlyph(Character.ToString(), Family, EmSize, (50 - InkTop) * EmSize / 100, Height * 2, Height)
                For X As Integer = 0 To Glyph.Width - 1
                    Dim Column As Integer = 0
                    For Y As Integer = 0 To Height - 1
                        If Glyph.GetPixel(X, Y).GetBrightness() < 0.65 Then Column = Column Or (1 << Y)
                    Next
                    Columns.Add(Column)
                Next
            End Using
        End Using
        Dim First As Integer = Columns.FindIndex(Function(Column) Column <> 0)
        If First < 0 Then Return New List(Of Integer)(New Integer(Height \ 3 - 1) {})
        Dim Last As Integer = Columns.FindLastIndex(Function(Column) Column <> 0)
        Columns = Columns.GetRange(First, Last - First + 1)
        Columns.Add(0)
        Return Columns
    End Function

    ''' <summary>
    ''' Draws Text in black on white at EmSize pixels, Top pixels below the top of a Width x Height bitmap.
    ''' </summary>
    Private Function DrawGlyph(ByVal Text As String, ByVal Family As FontFamily, ByVal EmSize As Single, ByVal Top As Single, ByVal Width As Integer, ByVal Height As Integer) As Bitmap
        Dim Glyph As New Bitmap(Width, Height)
        Using GlyphFont As New Font(Family, EmSize, FontStyle.Regular, GraphicsUnit.Pixel), Canvas As Graphics = Graphics.FromImage(Glyph)
            Canvas.Clear(Color.White)
            Canvas.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            Canvas.DrawString(Text, GlyphFont, Brushes.Black, 0, Top, StringFormat.GenericTypographic)
        End Using
        Return Glyph
    End Function

End Class
