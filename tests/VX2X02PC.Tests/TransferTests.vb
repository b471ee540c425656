Imports System.IO
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Answers the dialogs of a transfer while a test runs: the MasterCode dialog with the code (and
''' the panel type and firmware, when given) and Start, every message box with Yes. The texts of
''' the message boxes are kept for the test to check.
''' </summary>
Friend Class PanelAnswers
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Code As String
    Private ReadOnly PanelType As Integer
    Private ReadOnly Firmware As Integer
    Private WithEvents Poll As New System.Windows.Forms.Timer With {.Interval = 20}

    Public Sub New(ByVal Code As String, Optional ByVal PanelType As Integer = -1, Optional ByVal Firmware As Integer = -1)
        Me.Code = Code
        Me.PanelType = PanelType
        Me.Firmware = Firmware
        Poll.Start()
    End Sub

    Private Sub Poll_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Poll.Tick
        For Each Box As Form In Application.OpenForms.Cast(Of Form).Where(Function(Open) Open.Modal AndAlso Open.Visible AndAlso Open.DialogResult = DialogResult.None).ToList()
            Dim Dialog As VX2X02PC.MasterCode = TryCast(Box, VX2X02PC.MasterCode)
            If Dialog Is Nothing Then
                Texts.Add(CStr(Box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Box)))
                Box.DialogResult = DialogResult.Yes
            Else
                If PanelType >= 0 Then Dialog.CBType.SelectedIndex = PanelType
                If Firmware >= 0 Then Dialog.CBFireware.SelectedIndex = Firmware
                Dialog.TBMasterCode.Text = Code
                Dialog.BuStart.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Poll.Dispose()
    End Sub
End Class

''' <summary>
''' Uploads and downloads against the panel stand-in, through the Upload and Download menus: a
''' round trip for each model family (upload all, clear as File > New does, download all shows the
''' same data), the 4212/4312 part menus, a block upload, a refused master code, and the framing,
''' ack and short-block rules the transfers rest on.
''' </summary>
Public Class TransferTests
    Implements IDisposable

    Private ReadOnly F As VX2X02PC.mainForm = Program.StartedForm()
    Private ReadOnly Data As VX2X02PC.VXdatFiles = Program.DatFile(F)
    Private ReadOnly Kept As Object() = {Field(F, "MasterCode"), Field(F, "firmwareVersion"), Field(F, "PanelType"), F.VXSerialPort.BaudRate, F.ToolStripBlockNumber.Text}
    Private Const NoLifts As String = "0000000000000000"

    ''' <summary>An apartment line: memory, apartment no., phone ID, block, code, name, floor, enable, lift doors.</summary>
    Private Shared Function Apt(ByVal Memory As Integer, ByVal AptNo As String, ByVal Phone As String, ByVal Block As String, ByVal Code As String, ByVal Name As String, Optional ByVal Floor As String = "", Optional ByVal Enable As String = "1", Optional ByVal Lifts As String = NoLifts) As String
        Return Memory.ToString().PadRight(3) & AptNo.PadRight(6) & Phone.PadRight(3) & Block.PadRight(2) & Code.PadRight(6) & Name.PadRight(16) & Floor.PadRight(3) & Enable & Lifts
    End Function

    ''' <summary>The model's data: three apartments, then line number and text pairs.</summary>
    Private Shared Function Lines(ByVal Apartments As String(), ByVal ParamArray Pairs As String()) As Dictionary(Of Integer, String)
        Dim Result As New Dictionary(Of Integer, String)
        For Memory As Integer = 0 To Apartments.Length - 1
            Result(Memory) = Apartments(Memory)
        Next
        For Pair As Integer = 0 To Pairs.Length - 1 Step 2
            Result(CInt(Pairs(Pair))) = Pairs(Pair + 1)
        Next
        Return Result
    End Function

    Private Shared ReadOnly Residents As String() = {Apt(1, "101", "7", "3", "123456", "SMITH"), Apt(2, "A12", "12", "5", "9", "JONES"), Apt(3, "3", "180", "1", "", "BROWN J")}
    Private Shared ReadOnly CodeLines As String() = {"1300", "1   1  4321  1", "1301", "2   TTT9876541", "1302", "3   2  55    0"}
    Private Shared ReadOnly CardLines As String() = {"5000", "1   1  12      34567   1      ", "5001", "2   TTT65535   65535   0      ", "5002", "3   2  300     40000   1      "}
    Private Shared ReadOnly LogoLines As String() = {"1099", New String("1"c, 8) & New String("0"c, 119) & "1", "1130", String.Concat(Enumerable.Repeat("10", 64)), "1162", "1" & New String("0"c, 127)}

    ''' <summary>
    ''' A line as the window shows it: code and card lines field by field, each trimmed (the
    ''' program writes them left-justified and the downloads right-justified), others without
    ''' trailing blanks.
    ''' </summary>
    Private Shared Function Shown(ByVal Index As Integer, ByVal Line As String) As String
        Dim Widths As Integer() = If(Index >= 5000, {4, 3, 8, 8, 1, 6, 20}, If(Index >= 1300 And Index < 4100, {4, 3, 6, 1}, {}))
        If Widths.Length = 0 Then Return Line.TrimEnd()
        Dim Column As Integer = 1
        Dim Fields As New List(Of String)
        For Each Width As Integer In Widths
            Fields.Add(Mid(Line, Column, Width).Trim())
            Column += Width
        Next
        Return String.Join("|", Fields)
    End Function

    ''' <summary>Ticks the model, puts the data in the window and connects to the stand-in's port by Comms > Manually connect.</summary>
    Private Sub Prepare(ByVal Model As ToolStripMenuItem, ByVal Lines As Dictionary(Of Integer, String))
        Model.PerformClick()
        CallPrivate(F, "PopulateListWithDefaults")
        For Each Line As KeyValuePair(Of Integer, String) In Lines
            Data.UpdateListLine(Line.Value, Line.Key)
        Next
        F.UpdateView()
        Connect()
    End Sub

    Private Sub Connect()
        F.mnuPortList.Text = PanelStandIn.Port
        F.mnuManuallyConnect.Checked = False
        F.mnuManuallyConnect.PerformClick()
    End Sub

    ''' <summary>Runs a menu item with its dialogs answered; returns the texts of its message boxes.</summary>
    Private Function Run(ByVal Item As ToolStripMenuItem, Optional ByVal PanelType As Integer = -1, Optional ByVal Firmware As Integer = -1) As List(Of String)
        Using Answers As New PanelAnswers("123456", PanelType, Firmware)
            Item.PerformClick()
            Return Answers.Texts
        End Using
    End Function

    ''' <summary>Clears the window as File > New does.</summary>
    Private Sub Clear()
        CallPrivate(F, "PopulateListWithDefaults")
        F.UpdateView()
    End Sub

    ''' <summary>The window's data is the given data again, as Save would write it.</summary>
    Private Sub AssertShows(ByVal Lines As Dictionary(Of Integer, String))
        CallPrivate(F, "updatedatList")
        For Each Line As KeyValuePair(Of Integer, String) In Lines
            Assert.Equal(Line.Key & ": " & Shown(Line.Key, Line.Value), Line.Key & ": " & Shown(Line.Key, Data(Line.Key)))
        Next
    End Sub

    ''' <summary>Upload all, clear, download all: the window shows the data again.</summary>
    Private Sub RoundTrip(ByVal Model As String, ByVal Item As ToolStripMenuItem, ByVal Lines As Dictionary(Of Integer, String), Optional ByVal PanelType As Integer = -1, Optional ByVal Firmware As Integer = -1, Optional ByVal UploadBoxes As String() = Nothing, Optional ByVal AfterClear As Action = Nothing)
        Using Panel As New PanelStandIn(Model)
            Prepare(Item, Lines)
            Assert.Equal(If(UploadBoxes, {}), Run(F.UploadAllToolStripMenuItem, PanelType, Firmware))
            Clear()
            If AfterClear IsNot Nothing Then AfterClear()
            Assert.Empty(Run(F.mnuDownloadAll, PanelType, Firmware))
            AssertShows(Lines)
        End Using
    End Sub

    ''' <summary>
    ''' Ticks lift doors 1 and 16 of the first apartment in the cleared window. A 4212/4312 holds no
    ''' lift doors, so its downloads keep those the window holds.
    ''' </summary>
    Private Sub TickLifts()
        Data.UpdateListLine(Apt(1, "", "", "", "", "", "", "1", "1000000000000001"), 0)
        F.UpdateView()
    End Sub

    Private Sub SetField(ByVal Name As String, ByVal Value As Object)
        F.GetType().GetField(Name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(F, Value)
    End Sub

    ''' <summary>Puts the form back as it starts: model 2202 on the data File > New makes, port closed.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        F.VXSerialPort.Close()
        F.mnuManuallyConnect.Checked = False
        F.RemoveLettersToolStripMenuItem.Checked = False
        F.CBSecurityLevel.SelectedIndex = 0
        F.mnu2202.PerformClick()
        Data.DataFileName = ""
        Clear()
        SetField("MasterCode", Kept(0))
        SetField("firmwareVersion", Kept(1))
        SetField("PanelType", Kept(2))
        F.VXSerialPort.BaudRate = CInt(Kept(3))
        F.ToolStripBlockNumber.Text = CStr(Kept(4))
    End Sub

    <Fact>
    Public Sub RoundTrip2202Firmware50To56()
        RoundTrip("2202", F.mnu2202, Lines(Residents, "1008", "HELLO THERE", "1009", "654321", "1010", "Slave", "1011", "3", "1012", "Italian", "1013", "Individual", "1014", "123456", "1015", "40", "1016", "7", "1017", "SECOND LINE", "1018", "900Series", "1019", "20", "1020", "Main"), 0, 1)
        ' The apartment transfers of their own are 4212/4312 ones.
        Assert.False(F.mnuUploadApartments.Available Or F.mnuDownloadApartments.Available)
    End Sub

    ''' <summary>A Cyrillic system name goes to a 2202 in code page 855, as its apartment names do.</summary>
    <Fact>
    Public Sub CyrillicSystemNameIsUploadedTo2202InCodePage855()
        Using Panel As New PanelStandIn("2202")
            Prepare(F.mnu2202, Lines(Residents, "1008", "ДОМ 7"))
            Assert.Empty(Run(F.UploadAllToolStripMenuItem, 0, 1))
            Assert.Equal(System.Text.Encoding.GetEncoding(855).GetBytes("ДОМ 7".PadRight(16)), File.ReadAllBytes(Panel.MemoryFile).Take(16))
        End Using
    End Sub

    <Fact>
    Public Sub RoundTripConcierge69AndLowerSends256BlocksAt2400AndReadsThemBack()
        RoundTrip("2200-254", F.mnu2202, Lines(Residents, "1008", "HELLO THERE", "1009", "654321", "1011", "3", "1012", "French", "1014", "123456", "1015", "40", "1016", "7", "1017", "SECOND LINE", "1018", "900Series"), 1, 1)
        Assert.Equal(2400, F.VXSerialPort.BaudRate)
    End Sub

    <Fact>
    Public Sub RoundTripUIM138()
        RoundTrip("UIM-138", F.mnuUIM138, Lines(Residents, "1008", "ZONE DISPLAY A  ZONE DISPLAY B  ", "1013", "Individual", "1017", "LINE2 A         LINE2 B         ", "1021", "AUX ONE A       AUX ONE B       ", "1025", "AUX FIVE A      AUX FIVE B      ", "1026", "3", "1027", "4", "1028", "5", "1029", "6", "1030", "7", "1031", "2", "1032", "9"))
    End Sub

    <Fact>
    Public Sub RoundTrip4312WithTradeCodesCardsAndLogo()
        Dim Apartments As String() = {Apt(1, "101", "7", "3", "123456", "SMITH", "12", "1", "1000000000000001"), Apt(2, "A12", "12", "5", "9", "JONES", "3", "0"), Apt(3, "3", "180", "1", "", "BROWN J", "250")}
        ' Concierge, as an earlier transfer left it: the dialog sets a 4312 back to panel.
        SetField("PanelType", 1)
        RoundTrip("4312", F.mnu4312, Lines(Apartments, CodeLines.Concat(CardLines).Concat(LogoLines).Concat({"1008", "HELLO", "1009", "654321", "1010", "Slave", "1011", "11", "1012", "Italian", "1014", "123456", "1015", "40", "1016", "7", "1017", "LINE TWO", "1019", "30", "1020", "Main", "1033", "LINE THREE", "1034", "9", "1035", "333333", "1036", "US", "1037", "0", "1039", "1", "1041", "1", "1042", "2",
            "1057", "1", "1058", "0", "1059", "1", "1060", "1234", "1061", "70", "1062", "67", "1063", "107", "1064", "10", "1065", "0", "1066", "8"}).ToArray()), AfterClear:=AddressOf TickLifts)
    End Sub

    <Fact>
    Public Sub RoundTrip4283ThenDownloadInternalProxEmptiesTheFirst60Cards()
        Dim Cards As String() = {"5000", "1      12      34567   1      " & Space(20), "5001", "2      300     40000   1      " & Space(20)}
        Dim Apartments As String() = {Apt(1, "101", "7", "3", "", "SMITH"), Apt(2, "A12", "12", "5", "", "JONES"), Apt(3, "3", "180", "1", "", "BROWN J")}
        RoundTrip("4283", F.mnu4283, Lines(Apartments, Cards.Concat({"1010", "Slave", "1011", "3", "1014", "123456", "1015", "40", "1016", "7", "1020", "Main", "1045", "1", "1041", "1", "1042", "2", "1044", "1"}).ToArray()), UploadBoxes:={F.RM.GetString("ProxUploadAll", F.culture)})
        Using Panel As New PanelStandIn("4283")
            Connect()
            Data.UpdateListLine("61     1       2       1      " & Space(20), 5060)
            Assert.Equal({F.RM.GetString("ProxOverwrite", F.culture)}, Run(F.DownloadInternalProxToolStripMenuItem))
        End Using
        ' The stand-in's internal list is erased memory: 60 empty slots, enabled.
        Assert.Equal("1||||1||", Shown(5000, Data(5000)))
        Assert.Equal("60||||1||", Shown(5059, Data(5059)))
        Assert.Equal("61||1|2|1||", Shown(5060, Data(5060)))
    End Sub

    <Fact>
    Public Sub RoundTripCST2210()
        Dim Apartments As String() = {Apt(1, "101", "7", "3", "", "SMITH"), Apt(2, "A12", "12", "5", "", "JONES"), Apt(3, "3", "180", "1", "", "BROWN J")}
        RoundTrip("CST2210", F.ToolStripMenuItemCST2210500, Lines(Apartments, "1010", "Slave", "1012", "Spanish", "1014", "123456", "1020", "Main", "1045", "1", "1047", "1", "1048", "1", "1067", "2", "1068", "3", "1069", "1", "1070", "0"))
    End Sub

    <Fact>
    Public Sub RoundTrip2216R1FloorsAndRelayTimes()
        ' Concierge, as an earlier transfer left it: a 2216 shows no dialog and uploads all the same.
        SetField("PanelType", 1)
        Dim Floors As String() = {Apt(1, "", "7", "3", "", "", "12", "1", "0110000000000001"), Apt(2, "", "300", "99", "", "", "3", "1", "1000000000000010"), Apt(3, "", "1", "1", "", "", "255", "1", "1111111111111111")}
        RoundTrip("2216R1", F.mnu2216R1, Lines(Floors, "1049", "100", "1050", "200", "1051", "300", "1052", "400", "1053", "1", "1054", "65535", "1055", "7", "1056", "8"))
        ' The 2216 uploads have no block mode.
        Assert.False(F.UploadOnlyBlockToolStripMenuItem.Available)
    End Sub

    <Fact>
    Public Sub PartMenusOf4212UploadAndDownloadEachTheirOwnPart()
        Dim Apartments As String() = {Apt(1, "101", "7", "3", "123456", "SMITH", "12", "1", "1000000000000001"), Apt(2, "A12", "12", "5", "9", "JONES", "3", "0")}
        Dim Expected As Dictionary(Of Integer, String) = Lines(Apartments, CodeLines.Concat(CardLines).Concat(LogoLines).ToArray())
        Using Panel As New PanelStandIn("4212")
            Prepare(F.mnu4212, Expected)
            For Each Upload As ToolStripMenuItem In {F.mnuUploadApartments, F.mnuUploadCode, F.mnuUploadProx, F.mnuUploadLogo}
                Assert.True(Upload.Available, Upload.Name)
                Assert.Empty(Run(Upload))
            Next
            Clear()
            TickLifts()
            For Each Download As ToolStripMenuItem In {F.mnuDownloadApartments, F.mnuDownloadCodes, F.mnuDownloadProx, F.mnuDownloadLogo}
                Assert.Empty(Run(Download))
            Next
            AssertShows(Expected)
        End Using
    End Sub

    ''' <summary>Card 20 is not on screen, so its code line has no user: the card's own goes up.</summary>
    <Fact>
    Public Sub CodesAndCardsTogetherAtSecurityLevel1KeepTradeCodesEnabled()
        Dim Expected As Dictionary(Of Integer, String) = Lines({}, "1300", "1   1  1234561", "1301", "2   TTT9876541", "1302", "3   2  5555550",
            "5000", "1   1  12      34567   1123456", "5001", "2   TTT65535   65535   1987654", "5002", "3   2  300     40000   0555555",
            "5019", "20  2  300     40001   1654321")
        Using Panel As New PanelStandIn("4312")
            Prepare(F.mnu4312, Expected)
            F.CBSecurityLevel.SelectedIndex = 1
            Assert.True(F.mnuUploadCodeProx.Available)
            Assert.Empty(Run(F.mnuUploadCodeProx))
            Clear()
            F.CBSecurityLevel.SelectedIndex = 1
            Assert.Empty(Run(F.mnuDownloadCodesProx))
            AssertShows(Expected)
        End Using
    End Sub

    <Fact>
    Public Sub UploadOnlyBlockSendsTheBlocksApartmentsWithoutLettersTo4384()
        Using Panel As New PanelStandIn("4384")
            Prepare(F.mnu4384, Lines({Apt(1, "101", "7", "3", "", "SMITH"), Apt(2, "A12", "12", "5", "", "JONES"), Apt(3, "B7C", "180", "3", "", "BROWN J")}))
            F.ToolStripBlockNumber.SelectedIndex = 2
            F.RemoveLettersToolStripMenuItem.Checked = True
            Assert.True(F.UploadOnlyBlockToolStripMenuItem.Available)
            Assert.Empty(Run(F.UploadToolStripMenuItem1))
            Clear()
            Assert.Empty(Run(F.mnuDownloadAll))
            AssertShows(Lines({Apt(1, "101", "7", "3", "", "SMITH"), Apt(2, "", "12", "5", "", ""), Apt(3, "7", "180", "3", "", "BROWN J")}))
        End Using
    End Sub

    <Fact>
    Public Sub AStarInThe4384MasterCodeIsUploadedAsABlank()
        Using Panel As New PanelStandIn("4384")
            Prepare(F.mnu4384, Lines({}, "1014", "12*456"))
            Run(F.UploadAllToolStripMenuItem)
            Clear()
            Assert.Empty(Run(F.mnuDownloadAll))
            AssertShows(Lines({}, "1014", "12 456"))
        End Using
    End Sub

    <Fact>
    Public Sub WrongMasterCodeShowsTheErrorAndSendsNothing()
        Using Panel As New PanelStandIn("2202", "--refuse-master-code")
            Dim Erased As Byte() = File.ReadAllBytes(Panel.MemoryFile)
            Prepare(F.mnu2202, Lines(Residents))
            Assert.Equal({F.RM.GetString("MasterCodeIncorrect", F.culture)}, Run(F.UploadAllToolStripMenuItem, 0, 1))
            Assert.Equal(Erased, File.ReadAllBytes(Panel.MemoryFile))
        End Using
    End Sub

    <Fact>
    Public Sub WrongMasterCodeOnABlockUploadTo4212LeavesTheWholeFileInTheWindow()
        Using Panel As New PanelStandIn("4212", "--refuse-master-code")
            Prepare(F.mnu4212, Lines(Residents))
            Data.DataFileName = Path.Combine(Path.GetTempPath(), "vx2x02pc-block-" & Process.GetCurrentProcess().Id & ".dat")
            F.ToolStripBlockNumber.SelectedIndex = 4
            Assert.Equal({F.RM.GetString("MasterCodeIncorrect", F.culture)}, Run(F.UploadToolStripMenuItem1))
            AssertShows(Lines(Residents))
            File.Delete(Data.DataFileName)
        End Using
    End Sub

    <Fact>
    Public Sub DownloadEndingInAShortBlockShowsTheDownloadError()
        ' A panel of 254 users sends 256 blocks where a 5.0 to 5.6 panel sends 1024.
        Using Panel As New PanelStandIn("2200-254")
            Prepare(F.mnu2202, Lines(Residents))
            Assert.Equal({F.RM.GetString("DownloadError", F.culture)}, Run(F.mnuDownloadAll, 0, 1))
        End Using
    End Sub

    <Fact>
    Public Sub FramedUploadSendsDataChecksumAndCrAndSendsAFrameAgainAfterF()
        ' The test answers as a 4212 itself, on a pty pair of its own, to see the logo frames.
        Dim PanelEnd As String = "/tmp/panel-wire-" & Process.GetCurrentProcess().Id
        Dim Frames As New List(Of Byte())
        Using Pair As Process = Process.Start("socat", "pty,link=" & PanelStandIn.Port & ",raw,echo=0 pty,link=" & PanelEnd & ",raw,echo=0")
            While Not File.Exists(PanelEnd) Or Not File.Exists(PanelStandIn.Port)
                Thread.Sleep(50)
            End While
            Dim Wire As New Thread(Sub()
                                       Try
                                           Using Input As New FileStream(PanelEnd, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1), Output As New FileStream(PanelEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                                               Input.ReadByte()
                                               Output.Write({&H56, &H58}, 0, 2)
                                               Output.Flush()
                                               ' "l" and the six master-code digits, each echoed.
                                               For Echo As Integer = 1 To 7
                                                   Output.WriteByte(CByte(Input.ReadByte()))
                                                   Output.Flush()
                                               Next
                                               ' 64 logo frames and the first one again: 'F' to the first, 'P' to the rest.
                                               While Frames.Count < 65
                                                   Dim Frame(17) As Byte
                                                   For Position As Integer = 0 To 17
                                                       Frame(Position) = CByte(Input.ReadByte())
                                                   Next
                                                   Frames.Add(Frame)
                                                   Output.WriteByte(If(Frames.Count = 1, &H46, &H50))
                                                   Output.Flush()
                                               End While
                                           End Using
                                       Catch ex As Exception
                                       End Try
                                   End Sub)
            Wire.IsBackground = True
            Wire.Start()
            Prepare(F.mnu4212, Lines({}, LogoLines))
            Assert.Empty(Run(F.mnuUploadLogo))
            Wire.Join(5000)
            ' TERM, so that socat removes its links.
            Process.Start("kill", Pair.Id.ToString()).WaitForExit()
            Pair.WaitForExit()
        End Using
        Assert.Equal(65, Frames.Count)
        Assert.Equal(Frames(0), Frames(1))
        For Each Frame As Byte() In Frames
            Assert.Equal(CByte(Frame.Take(16).Sum(Function(Value) CInt(Value)) And &HFF), Frame(16))
            Assert.Equal(CByte(13), Frame(17))
        Next
    End Sub

End Class
