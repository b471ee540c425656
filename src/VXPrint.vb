' Renders a multi-page printout of a device's configuration and directory, for both the print
' preview and a printer pass. The PrintPage handler draws one page per call and keeps its place
' between calls in class fields: fPageNumber counts pages, TempAptIndex is the record the next
' page resumes from, and PrintWhat names the section being continued (apartments, access codes or
' fobs). Page 1 carries a logo, a settings table read from the main form's controls for whichever
' device menu is checked, and the start of the apartment list. Later pages continue the current
' section and then step to the next one. A ranged printer pass first lays out the skipped pages on
' a scratch bitmap, and an unranged pass ends by storing the page count that the page buttons use
' to move through the preview.
Imports System.Globalization

Public Class VXPrint

    ''' <summary>
    ''' Page counter for the pass being rendered. PrintPage reads it to choose between the
    ''' first-page layout and the continuation layout, and adds exactly one per page. When an
    ''' unranged pass ends it is reset to 1 and then serves the page buttons as the preview page
    ''' being shown. A new pass must therefore begin with it at 1, because only that value draws the
    ''' header, the settings table and the start of the apartment list.
    ''' </summary>
    Dim fPageNumber As Integer = 1
    ''' <summary>
    ''' Record store read by index: slots 0 to 998 are apartment rows, 1300 upward are code rows and
    ''' 5000 upward are fob rows. Each record is a fixed-width string cut apart with Mid. Its
    ''' DataFileName goes into every page footer.
    ''' </summary>
    Dim fVXDatFiles As VXdatFiles
    ''' <summary>
    ''' Only element 0 is read, trimmed, to pick the culture for every resource string; the settings
    ''' table itself comes from the main form's controls.
    ''' </summary>
    Dim fVXSettings As VXdatFiles
    ''' <summary>
    ''' Source of every localized label. Each lookup passes culture explicitly, so the printout's
    ''' language follows the stored setting rather than the thread's UI culture.
    ''' </summary>
    Private Property RM As Resources.ResourceManager
    Private Property culture As CultureInfo
    ''' <summary>
    ''' Page count of the last completed unranged pass, or 0 before one has finished. It bounds the
    ''' page buttons and the print dialog's range, so a range is checked against a length learned
    ''' from an earlier render.
    ''' </summary>
    Dim TotalPrintPages As Integer
    ''' <summary>
    ''' First page of a ranged pass, or 0 when the whole document is wanted. PrintPage sets it back
    ''' to 0 once it has laid out the pages before it. This stops the nested layout calls from
    ''' skipping again.
    ''' </summary>
    Dim APrintRangeFrom As Integer = 0
    ''' <summary>
    ''' Last page of a ranged pass, or 0 for no limit. While it is above 0, the end-of-pass block
    ''' that stores the page count and rewinds the counter is skipped.
    ''' </summary>
    Dim APrintRangeTo As Integer = 0
    Dim fPageNumberTemp As Integer
    ''' <summary>
    ''' Index at which the next page resumes the current section: the slot after the one where the
    ''' last page filled up, or 0 when that section finished. It is the only link between
    ''' consecutive pages' loops. A 0 at a page's end is what moves the pass on to the next section
    ''' or ends it.
    ''' </summary>
    Dim TempAptIndex As Integer
    ''' <summary>
    ''' Section the continuation pages draw: empty for more apartment rows, CODES for the code list
    ''' and PROX for the fob list. Page 1 and the end of each later page advance it, and only for
    ''' the device menus that have those sections.
    ''' </summary>
    Dim PrintWhat As String = ""

    ''' <summary>
    ''' Stores both record stores, fixes the print culture from the stored language code and names
    ''' the document. PrintWhat and TempAptIndex start cleared, so the first pass opens on the
    ''' apartment list at slot 0.
    ''' </summary>
    Public Sub New(ByRef fVXSettingsSent As VXdatFiles, ByRef fVXdatfilesSent As VXdatFiles)
        InitializeComponent()
        Me.fVXDatFiles = fVXdatfilesSent
        Me.fVXSettings = fVXSettingsSent
        ' The stored code is trimmed before matching, so a padded value such as " IT " still
        ' selects it-IT. Any other code, including an empty one, falls back to the running
        ' thread's current culture.
        Dim sXD As String = Trim(fVXSettings(0))
        Select Case sXD
            Case "EN"
                culture = CultureInfo.CreateSpecificCulture("en-GB")
            Case "IT"
                culture = CultureInfo.CreateSpecificCulture("it-IT")
            Case "ES"
                culture = CultureInfo.CreateSpecificCulture("es-CO")
            Case Else
                culture = CultureInfo.CurrentCulture
        End Select
        ' Keys missing in the chosen culture fall back along the resource culture chain to the
        ' neutral resources, so a language without its own resources still gets labels.
        RM = New Resources.ResourceManager("VX2x02PC.LangRes", Me.GetType.Assembly)
        ' The document name is what the print queue lists for the job.
        aPrintDocument.DocumentName = "VX2x02PC"
        PrintWhat = ""
        TempAptIndex = 0
    End Sub

    ''' <summary>
    ''' Opens the preview at 100 percent and localizes the close button; the zoom box can change the
    ''' scale afterwards.
    ''' </summary>
    Private Sub VXPrint_Load(ByVal sender As System.Object, _
                      ByVal e As System.EventArgs) Handles MyBase.Load
        PrintPreviewControl1.Zoom = 1
        ToolStripButton1.Text = RM.GetString("mnuClose", culture)
    End Sub

    ''' <summary>
    ''' Draws one page per call and leaves the state for the next call in the class fields. Page 1
    ''' gets the logo, the settings table for the checked device menu and the apartment list from
    ''' slot 0. Other pages draw the section named by PrintWhat, starting at TempAptIndex. Every
    ''' call sets HasMorePages and advances fPageNumber by one. At the end of an unranged pass it
    ''' also stores the page count and rewinds fPageNumber for the page buttons. A ranged pass
    ''' renders its earlier pages on a scratch bitmap by calling this method recursively.
    ''' </summary>
    Private Sub aPrintDocument_PrintPage(ByVal sender As Object, _
                  ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles aPrintDocument.PrintPage

        ' Fonts are created per page in one family and differ only in size and style. Table cells
        ' use 8 point, section titles 12 point bold, the document title 16 point bold, and the DIP
        ' switch captions 6 point.
        Dim FontHead As New Font("Monospac821 BT", 10, FontStyle.Regular)
        Dim FontHead2 As New Font("Monospac821 BT", 12, FontStyle.Bold)
        Dim FontItalic As New Font("Monospac821 BT", 10, FontStyle.Italic)
        Dim FontData9 As New Font("Monospac821 BT", 9, FontStyle.Regular)
        Dim FontHead10 As New Font("Monospac821 BT", 10, FontStyle.Bold)
        Dim FontData8 As New Font("Monospac821 BT", 8, FontStyle.Regular)
        Dim FontHead8 As New Font("Monospac821 BT", 8, FontStyle.Bold)
        Dim FontData6 As New Font("Monospac821 BT", 6, FontStyle.Regular)
        Dim FontHead6 As New Font("Monospac821 BT", 6, FontStyle.Bold)
        Dim FontLogo As New Font("Monospac821 BT", 16, FontStyle.Bold)
        Dim sData As String
        ' Xpos1 and Xpos2 are the left and right label columns, Xpos11 and XPos the left and right
        ' colon columns. Each value is drawn 10 units right of its colon.
        Dim ColumnsWidth As Integer, YPosition As Integer, i As Integer, Xpos1 As Integer, Xpos2 As Integer, Xpos11 As Integer
        Dim XPos As Integer
        Dim PenLine As New Pen(Brushes.DarkGray, Me.Width = 1)
        Dim LineDrawn As Boolean = False
        ' Receives the shape map built by dips for each apartment row; the drawing loops below
        ' decide how each entry is rendered.
        Dim AptTempData As New Dictionary(Of Rectangle, Integer)
        ' Start index for a continuation page's loop, copied from TempAptIndex just before that
        ' field is cleared.
        Dim DipsTest As Integer = 0
        ' On Mono, libgdiplus places and sizes text on a printer page in points while it draws
        ' lines in the page's 1/100 inch; in points scaled by 0.72 both land as in the preview.
        ' (Mono keeps one Graphics for all pages, so the scale is set, not multiplied.)
        If Not aPrintDocument.PrintController.IsPreview AndAlso Type.GetType("Mono.Runtime") IsNot Nothing Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
        End If
        ' A ranged pass first lays out the pages before its From page on a blank page, so this
        ' page starts at its own record and section under its own number.
        If fPageNumber < APrintRangeFrom Then
            Dim FromPage As Integer = APrintRangeFrom
            ' Clearing the From page before recursing keeps the nested calls from entering this
            ' block again, while the outer call still holds the target in FromPage.
            APrintRangeFrom = 0
            Using Scratch As New Bitmap(1, 1), ScratchGraphics As Graphics = Graphics.FromImage(Scratch)
                ' Each call advances fPageNumber by exactly one, so this loop runs FromPage − 1
                ' times. For a From page of 3 it lays out pages 1 and 2, leaving TempAptIndex and
                ' PrintWhat as they would stand after a real page 2.
                Do While fPageNumber < FromPage
                    ' The nested call gets its own event arguments over the 1×1 bitmap's Graphics,
                    ' so its drawing is thrown away and its HasMorePages never reaches the
                    ' printer. The margins and page bounds are the real page's, so row counts
                    ' match the printed pages.
                    aPrintDocument_PrintPage(sender, New Printing.PrintPageEventArgs(ScratchGraphics, e.MarginBounds, e.PageBounds, e.PageSettings))
                Loop
            End Using
        End If

        ' Only the first page of a pass takes this branch; every later page goes to the
        ' continuation branch.
        If fPageNumber = 1 Then

            Dim AImageLogo As Bitmap
            AImageLogo = My.Resources.LOGOVIDEXIT200

            Dim scaleratio As Decimal
            Dim LogoHeight As Decimal
            Dim LogoWidth As Decimal
            ' Scales the logo to a fixed height while keeping its aspect ratio: 45 units for an
            ' image under 100 pixels high, otherwise 100. A 600 × 300 image gives a ratio of 3 and
            ' prints at 200 × 100; a 180 × 90 image gives a ratio of 2 and prints at 90 × 45.
            If AImageLogo.Height < 100 Then
                scaleratio = AImageLogo.Height / 45
                LogoHeight = 45
                LogoWidth = AImageLogo.Width / scaleratio
            Else
                scaleratio = AImageLogo.Height / 100
                LogoHeight = 100
                LogoWidth = AImageLogo.Width / scaleratio
            End If

            ' A failure to draw the logo is ignored so the rest of the page still prints; the
            ' title and table below use the computed size either way.
            Try
                e.Graphics.DrawImage(AImageLogo, e.MarginBounds.Left, e.MarginBounds.Top, LogoWidth, LogoHeight)
            Catch ex As Exception
            End Try
            ' The title sits 50 units right of the logo's scaled width, level with its top.
            e.Graphics.DrawString(RM.GetString("VX2x02PC", culture), FontLogo, Brushes.Black, e.MarginBounds.Left + LogoWidth + 50, e.MarginBounds.Top)
            ' The settings table starts 20 units below the logo. With a top margin of 100 and a
            ' 100-unit logo it starts at 220.
            YPosition = e.MarginBounds.Top + LogoHeight + 20

            'Print the first page
            If mainForm.mnuUIM138.Checked = True Then
                'Printing UIM138-Serie
                Xpos1 = e.MarginBounds.Left + 10
                ' The UIM138 table splits into thirds instead of halves. With margins at 100 and
                ' 750 (width 650), left labels start at 110 and right labels at 216 + 110 = 326.
                ' Left colons sit at 108 + 120 = 228 and right colons at 108·3 + 70 + 100 = 494.
                ' The divider drawn below falls at 316.
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 3
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 6
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 6) * 3 + 70
                XPos = XPos + e.MarginBounds.Left
                ' Nine rules 20 units apart make eight rows; labels and values are drawn 5 units
                ' below each rule.
                For i = 0 To 160 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 160)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 160)
                ' The divider at one third of the width separates the left label–value pairs from
                ' the right ones. Its x is recomputed here instead of taken from Xpos2, which sits
                ' 10 units to its right.
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 3 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 3 + e.MarginBounds.Left, YPosition + 160)

                ' Left labels go at Xpos1 and right labels at Xpos2, one per 20-unit row.
                e.Graphics.DrawString(RM.GetString("SpeechPlayback", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("Aux1Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("Aux2Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("Aux3Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("Aux4Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("Aux5Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 100 + 5)
                e.Graphics.DrawString(RM.GetString("AuxOMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 120 + 5)
                e.Graphics.DrawString(RM.GetString("AuxOTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 140 + 5)

                e.Graphics.DrawString(RM.GetString("Logo1", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("Logo2", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("Aux1Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("Aux2Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("Aux3Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("Aux4Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 100 + 5)
                e.Graphics.DrawString(RM.GetString("Aux5Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 120 + 5)
                e.Graphics.DrawString(RM.GetString("Language", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 140 + 5)

                ' Colons are drawn at fixed x positions, so values line up whatever the label
                ' length; each row gets one colon per side.
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 120 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 120 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 140 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 140 + 5)

                ' Values are the main form's control texts at the moment of printing, not the
                ' stored settings file.
                e.Graphics.DrawString(mainForm.CBSpeechPlayback.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.CBAux1Mode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBAux2Mode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBAux3Mode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.CBAux4Mode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.CBAux5Mode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 100 + 5)
                e.Graphics.DrawString(mainForm.CBAuxOMode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 120 + 5)
                e.Graphics.DrawString(mainForm.TBAuxOTime.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 140 + 5)

                ' Each text setting has two parts, trimmed and joined with one space; when both
                ' parts are empty, only a space is printed.
                e.Graphics.DrawString(Trim(mainForm.TBLogo1A.Text) & " " & Trim(mainForm.TBLogo1B.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(Trim(mainForm.TBLogo2A.Text) & " " & Trim(mainForm.TBLogo2B.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(Trim(mainForm.TBA1L1.Text) & " " & Trim(mainForm.TBA1L2.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(Trim(mainForm.TBA2L1.Text) & " " & Trim(mainForm.TBA2L2.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(Trim(mainForm.TBA3L1.Text) & " " & Trim(mainForm.TBA3L2.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(Trim(mainForm.TBA4L1.Text) & " " & Trim(mainForm.TBA4L2.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 100 + 5)
                e.Graphics.DrawString(Trim(mainForm.TBA5L1.Text) & " " & Trim(mainForm.TBA5L2.Text), FontData8, Brushes.Black, XPos + 10, YPosition + 120 + 5)
                e.Graphics.DrawString(mainForm.CBLanguage.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 140 + 5)

                ' Moves below the table, measured from the logo's bottom: 20 units above it, 160
                ' of rows and 10 of gap. Every device branch ends with such a line, and the
                ' apartment grid starts there.
                YPosition = e.MarginBounds.Top + LogoHeight + 190
            ElseIf mainForm.mnu4212.Checked = True Then
                'VX4212-21
                Xpos1 = e.MarginBounds.Left + 10
                ' The other device tables split into halves. With margins at 100 and 750, right
                ' labels start at 325 + 110 = 435. Left colons sit at 162 + 100 + 20 − 30 = 252
                ' and right colons at 162·3 + 50 + 100 − 30 = 606. The divider falls at 425.
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                ' Fourteen rules make thirteen rows, one per label pair below.
                For i = 0 To 260 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 260)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 260)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 260)

                ' Labels on both sides are localized; values are read from the 4212 controls, some
                ' of which are shared with the 4312 table.
                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("AdminCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("TradeCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("LockTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("ScreenSwitchTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 100 + 5)
                e.Graphics.DrawString(RM.GetString("Language", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 120 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 140 + 5)
                e.Graphics.DrawString(RM.GetString("Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 160 + 5)
                e.Graphics.DrawString(RM.GetString("SecurityLevel", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 180 + 5)
                e.Graphics.DrawString(RM.GetString("RFIDEnabled", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 200 + 5)
                e.Graphics.DrawString(RM.GetString("TradeStart", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 220 + 5)
                e.Graphics.DrawString(RM.GetString("CallingTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 240 + 5)

                e.Graphics.DrawString(RM.GetString("Line1Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("Line2Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("Line3Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("MasterSlave", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("DoorNo", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("SpeechPlayback", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 100 + 5)
                e.Graphics.DrawString(RM.GetString("DateFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 120 + 5)
                e.Graphics.DrawString(RM.GetString("DirectCall", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 140 + 5)
                e.Graphics.DrawString(RM.GetString("Home2Present", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 160 + 5)
                e.Graphics.DrawString(RM.GetString("WiegandFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 180 + 5)
                e.Graphics.DrawString(RM.GetString("FobFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 200 + 5)
                e.Graphics.DrawString(RM.GetString("TradeEnd", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 220 + 5)
                e.Graphics.DrawString(RM.GetString("DoorCommand", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 240 + 5)

                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 120 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 120 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 140 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 140 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 160 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 160 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 180 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 180 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 200 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 200 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 220 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 220 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 240 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 240 + 5)

                e.Graphics.DrawString(mainForm.TBMasterCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBAdminCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBTradeCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.TBSpeech.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.TBLock.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.TBHomeSwitch.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 100 + 5)
                e.Graphics.DrawString(mainForm.CBLanguage4212.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 120 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 140 + 5)
                e.Graphics.DrawString(mainForm.CBMode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 160 + 5)
                e.Graphics.DrawString(mainForm.CBSecurityLevel.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 180 + 5)
                ' Check boxes print as the localized Enabled or Disabled text instead of their raw
                ' state.
                If mainForm.CBRFID.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, Xpos11 + 10, YPosition + 200 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, Xpos11 + 10, YPosition + 200 + 5)
                End If
                ' The trade start time is built from its hour, minute and second, each padded to
                ' two digits, so 7:05:00 prints as 07:05:00 whatever the culture's time format.
                e.Graphics.DrawString(CStr(mainForm.TradeStartTime.Value.Hour.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeStartTime.Value.Minute.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeStartTime.Value.Second.ToString.PadLeft(2, "0"c)), FontData8, Brushes.Black, Xpos11 + 10, YPosition + 220 + 5)
                e.Graphics.DrawString(mainForm.TB4212CallingTime.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 240 + 5)

                e.Graphics.DrawString(mainForm.TBLine1.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBLine2.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBLine3.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBMasterSlave.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.CBDoorNo4212.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.CBSpeechPlayback.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 100 + 5)
                e.Graphics.DrawString(mainForm.CBDateFormat.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 120 + 5)
                If mainForm.CBDirectCall.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 140 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 140 + 5)
                End If
                If mainForm.CBHome2.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 160 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 160 + 5)
                End If
                e.Graphics.DrawString(mainForm.CBWiegand.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 180 + 5)
                e.Graphics.DrawString(mainForm.CBFobBytes.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 200 + 5)
                e.Graphics.DrawString(CStr(mainForm.TradeEndTime.Value.Hour.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeEndTime.Value.Minute.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeEndTime.Value.Second.ToString.PadLeft(2, "0"c)), FontData8, Brushes.Black, XPos + 10, YPosition + 220 + 5)
                e.Graphics.DrawString(mainForm.CB4212LockCommand.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 240 + 5)

                ' 290 units below the logo: 20 above the table, 260 of rows and 10 of gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 190 + 100
            ElseIf mainForm.mnu4312.Checked = True Then
                'VX4312-V5
                Xpos1 = e.MarginBounds.Left + 10
                ' Same half-width layout as the 4212 table, with three more rows for the added
                ' settings.
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                ' Seventeen rules make sixteen rows.
                For i = 0 To 320 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 320)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 320)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 320)
                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("AdminCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("TradeCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("LockTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("ScreenSwitchTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 100 + 5)
                e.Graphics.DrawString(RM.GetString("Language", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 120 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 140 + 5)
                e.Graphics.DrawString(RM.GetString("Mode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 160 + 5)
                e.Graphics.DrawString(RM.GetString("SecurityLevel", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 180 + 5)
                e.Graphics.DrawString(RM.GetString("RFIDEnabled", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 200 + 5)
                e.Graphics.DrawString(RM.GetString("TradeStart", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 220 + 5)
                e.Graphics.DrawString(RM.GetString("CallingTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 240 + 5)
                e.Graphics.DrawString(RM.GetString("BellUser", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 260 + 5)
                e.Graphics.DrawString(RM.GetString("SPK", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 280 + 5)
                e.Graphics.DrawString(RM.GetString("MIC", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 300 + 5)

                e.Graphics.DrawString(RM.GetString("Line1Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("Line2Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("Line3Text", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("EnableTrade", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("DoorNo", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("SpeechPlayback", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 100 + 5)
                e.Graphics.DrawString(RM.GetString("DateFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 120 + 5)
                e.Graphics.DrawString(RM.GetString("DirectCall", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 140 + 5)
                e.Graphics.DrawString(RM.GetString("Home2Present", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 160 + 5)
                e.Graphics.DrawString(RM.GetString("WiegandFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 180 + 5)
                e.Graphics.DrawString(RM.GetString("FobFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 200 + 5)
                e.Graphics.DrawString(RM.GetString("TradeEnd", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 220 + 5)
                e.Graphics.DrawString(RM.GetString("TimeFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 240 + 5)
                e.Graphics.DrawString(RM.GetString("DST", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 260 + 5)
                e.Graphics.DrawString(RM.GetString("BAL", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 280 + 5)
                e.Graphics.DrawString(RM.GetString("VA", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 300 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 120 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 120 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 140 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 140 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 160 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 160 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 180 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 180 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 200 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 200 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 220 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 220 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 240 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 240 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 260 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 260 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 280 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 280 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 300 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 300 + 5)
                e.Graphics.DrawString(mainForm.TBMasterCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBAdminCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBTradeCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.TBSpeech.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.TBLock.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.TBHomeSwitch.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 100 + 5)
                e.Graphics.DrawString(mainForm.CBLanguage4212.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 120 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 140 + 5)
                e.Graphics.DrawString(mainForm.CBMode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 160 + 5)
                e.Graphics.DrawString(mainForm.CBSecurityLevel.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 180 + 5)
                If mainForm.CBRFID.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, Xpos11 + 10, YPosition + 200 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, Xpos11 + 10, YPosition + 200 + 5)
                End If
                e.Graphics.DrawString((mainForm.TradeStartTime.Value.Hour.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeStartTime.Value.Minute.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeStartTime.Value.Second.ToString.PadLeft(2, "0"c)), FontData8, Brushes.Black, Xpos11 + 10, YPosition + 220 + 5)
                e.Graphics.DrawString(mainForm.TB4212CallingTime.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 240 + 5)
                e.Graphics.DrawString(mainForm.TB4312BellUser.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 260 + 5)
                ' Numeric settings print the current value of their up-down controls.
                e.Graphics.DrawString(mainForm.NUD4312SPK.Value.ToString, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 280 + 5)
                e.Graphics.DrawString(mainForm.NUD4312Mic.Value.ToString, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 300 + 5)

                e.Graphics.DrawString(mainForm.TBLine1.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBLine2.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBLine3.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)
                If mainForm.CB4312TradeEnable.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                End If
                e.Graphics.DrawString(mainForm.CBDoorNo4212.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.CBSpeechPlayback.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 100 + 5)
                e.Graphics.DrawString(mainForm.CBDateFormat.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 120 + 5)
                If mainForm.CBDirectCall.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 140 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 140 + 5)
                End If
                If mainForm.CBHome2.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 160 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 160 + 5)
                End If
                e.Graphics.DrawString(mainForm.CBWiegand.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 180 + 5)
                e.Graphics.DrawString(mainForm.CBFobBytes.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 200 + 5)
                e.Graphics.DrawString((mainForm.TradeEndTime.Value.Hour.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeEndTime.Value.Minute.ToString.PadLeft(2, "0"c) & ":" & mainForm.TradeEndTime.Value.Second.ToString.PadLeft(2, "0"c)), FontData8, Brushes.Black, XPos + 10, YPosition + 220 + 5)
                e.Graphics.DrawString(mainForm.CB4312TimeFormat.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 240 + 5)
                If mainForm.CB4312DST.Checked = True Then
                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 260 + 5)
                Else
                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, XPos + 10, YPosition + 260 + 5)
                End If
                e.Graphics.DrawString(mainForm.NUD4312Balance.Value.ToString, FontData8, Brushes.Black, XPos + 10, YPosition + 280 + 5)
                e.Graphics.DrawString(mainForm.NUD4312AnnunciationVol.Value.ToString, FontData8, Brushes.Black, XPos + 10, YPosition + 300 + 5)

                ' 350 units below the logo: 20 above the table, 320 of rows and 10 of gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 190 + 100 + 60
            ElseIf mainForm.mnu4283.Checked = True Then
                'VX4283-V3
                Xpos1 = e.MarginBounds.Left + 10
                ' Same half-width layout. The 4283 table has five rows read from the 4283-specific
                ' controls, plus the shared fob-format box.
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                ' Six rules make five rows.
                For i = 0 To 100 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 100)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 100)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 100)
                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("LockTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("DoorCommand", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 80 + 5)

                e.Graphics.DrawString(RM.GetString("MasterSlave", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("DoorNo", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("WiegandFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("Prox", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("FobFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 80 + 5)

                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 80 + 5)

                e.Graphics.DrawString(mainForm.TBMasterCode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBSpeech4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBLock4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBDoorCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 80 + 5)

                e.Graphics.DrawString(mainForm.CBMasterSlave4283.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.CBDoorNo4283.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBWiegand4283.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBProxType4283.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.CBFobBytes.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)

                ' 140 units below the logo: 20 above the table, 100 of rows and a 20-unit gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 140
            ElseIf mainForm.mnu4384.Checked = True Then
                'V4384-V2
                Xpos1 = e.MarginBounds.Left + 10
                ' Four rows. The right side has only three settings, so its fourth row stays empty
                ' and has no colon.
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                For i = 0 To 80 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 80)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 80)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 80)
                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("LockTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)

                e.Graphics.DrawString(RM.GetString("Primarycamera", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("DoorNo", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("FobFormat", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)

                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)

                e.Graphics.DrawString(mainForm.TBMasterCode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBSpeech4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBLock4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)

                e.Graphics.DrawString(mainForm.CBPrimaryCamera.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.CBDoorNo4283.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBFobBytes.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)


                ' 120 units below the logo: 20 above the table, 80 of rows and 20 of gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 120

            ElseIf mainForm.mnuCST2310.Checked = True Then
                ' Three rows, reusing the 4283 code, speech and door-mode controls alongside the
                ' CST2310 language, calling-mode and alarm boxes.
                Xpos1 = e.MarginBounds.Left + 10
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                For i = 0 To 60 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 60)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 60)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 60)
                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)

                e.Graphics.DrawString(RM.GetString("Language", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("CallingMode", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("Alarms", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)

                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)

                e.Graphics.DrawString(mainForm.TBMasterCode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBSpeech4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)

                e.Graphics.DrawString(mainForm.CBLanguage2310.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.CBCallingMode.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBAlarms.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)

                ' 100 units below the logo: 20 above the table, 60 of rows and 20 of gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 100

            ElseIf mainForm.mnuCST2210.Checked = True Then

                Xpos1 = e.MarginBounds.Left + 10
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                ' Left colons sit 40 units further right than in the other half-width tables: 292
                ' instead of 252 for margins at 100 and 750.
                Xpos11 = Xpos11 + e.MarginBounds.Left + 60 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                For i = 0 To 120 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 120)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 120)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 120)

                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("DeviceID", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("Transfer1", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("MasterSlave", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 100 + 5)


                e.Graphics.DrawString(RM.GetString("Language", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("CallingMode", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("Alarms", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("DoorCommand", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("DisableDoorCall1", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("Isolation", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 100 + 5)

                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 100 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 100 + 5)

                e.Graphics.DrawString(mainForm.TBMasterCode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBSpeech4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.NUDDeviceID.Value.ToString, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.NUDTransferID.Value.ToString, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.CBMasterSlave4283.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 100 + 5)

                e.Graphics.DrawString(mainForm.CBLanguage2310.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.CBCallingMode.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBAlarms.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBDoorCode.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                ' These two flags print as 1 or 0 instead of the localized Enabled and Disabled
                ' texts.
                If mainForm.CBDisableDoorCalls.Checked = True Then
                    e.Graphics.DrawString("1", FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)
                Else
                    e.Graphics.DrawString("0", FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)
                End If
                If mainForm.CBIsolation.Checked = True Then
                    e.Graphics.DrawString("1", FontData8, Brushes.Black, XPos + 10, YPosition + 100 + 5)
                Else
                    e.Graphics.DrawString("0", FontData8, Brushes.Black, XPos + 10, YPosition + 100 + 5)
                End If
                ' 160 units below the logo: 20 above the table, 120 of rows and 20 of gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 160

            Else
                'VX2210-W2
                Xpos1 = e.MarginBounds.Left + 10
                ' Any other state, including no device menu checked, uses this six-row table.
                Xpos2 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos2 = Xpos2 \ 2
                Xpos2 = Xpos2 + e.MarginBounds.Left + 10
                Xpos11 = e.MarginBounds.Right - e.MarginBounds.Left
                Xpos11 = Xpos11 \ 4
                Xpos11 = Xpos11 + e.MarginBounds.Left + 20 - 30
                XPos = e.MarginBounds.Right
                XPos = ((XPos - e.MarginBounds.Left) \ 4) * 3 + 50
                XPos = XPos + e.MarginBounds.Left - 30
                For i = 0 To 120 Step 20
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + i, e.MarginBounds.Right, YPosition + i)
                Next
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, YPosition + 120)
                e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, YPosition + 120)
                e.Graphics.DrawLine(PenLine, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition, (e.MarginBounds.Right - e.MarginBounds.Left) \ 2 + e.MarginBounds.Left, YPosition + 120)
                e.Graphics.DrawString(RM.GetString("MasterCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("TradeCode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("SpeechTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("LockTime", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("Language", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 80 + 5)
                e.Graphics.DrawString(RM.GetString("DoorMode", culture), FontHead8, Brushes.Black, Xpos1, YPosition + 100 + 5)

                e.Graphics.DrawString(RM.GetString("Logo1", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 5)
                e.Graphics.DrawString(RM.GetString("Logo2", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 20 + 5)
                e.Graphics.DrawString(RM.GetString("MasterSlave", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 40 + 5)
                e.Graphics.DrawString(RM.GetString("DoorNo", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 60 + 5)
                e.Graphics.DrawString(RM.GetString("SpeechPlayback", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 80 + 5)
                ' The ring-time label, colon and value are drawn only while that box is enabled;
                ' otherwise its grid row is left empty.
                If mainForm.CBRingTime.Enabled = True Then
                    e.Graphics.DrawString(RM.GetString("RingTime", culture), FontHead8, Brushes.Black, Xpos2, YPosition + 100 + 5)
                End If

                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 20 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 40 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 60 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 80 + 5)
                e.Graphics.DrawString(":", FontHead8, Brushes.Black, Xpos11, YPosition + 100 + 5)
                If mainForm.CBRingTime.Enabled = True Then e.Graphics.DrawString(":", FontHead8, Brushes.Black, XPos, YPosition + 100 + 5)

                e.Graphics.DrawString(mainForm.TBMasterCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBTradeCode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.TBSpeech.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.TBLock.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.CBLanguage.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 80 + 5)
                e.Graphics.DrawString(mainForm.CBDoorMode.Text, FontData8, Brushes.Black, Xpos11 + 10, YPosition + 100 + 5)

                e.Graphics.DrawString(mainForm.TBLogo1.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 5)
                e.Graphics.DrawString(mainForm.TBLogo2.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 20 + 5)
                e.Graphics.DrawString(mainForm.CBMasterSlave.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 40 + 5)
                e.Graphics.DrawString(mainForm.CBDoorNo.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 60 + 5)
                e.Graphics.DrawString(mainForm.CBSpeechPlayback.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 80 + 5)
                If mainForm.CBRingTime.Enabled = True Then
                    e.Graphics.DrawString(mainForm.CBRingTime.Text, FontData8, Brushes.Black, XPos + 10, YPosition + 100 + 5)
                End If
                ' 150 units below the logo: 20 above the table, 120 of rows and 10 of gap.
                YPosition = e.MarginBounds.Top + LogoHeight + 150
            End If
            ' The apartment grid runs from here to the bottom margin. It has a 20-unit heading
            ' band, an outer frame and column rules drawn full height whether or not rows fill it.
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Right, YPosition)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + 20, e.MarginBounds.Right, YPosition + 20)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, e.MarginBounds.Bottom, e.MarginBounds.Right, e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, e.MarginBounds.Bottom)
            ' The width is cut into ninths, with rules at 1, 2, 3, 4.5, 5.5 and 6.5 ninths; the
            ' DIP column gets one and a half ninths and the name column two and a half. For a
            ' 650-wide margin starting at 100, a ninth is 72 and the rules fall at 172, 244, 316,
            ' 424, 496 and 568.
            ColumnsWidth = (e.MarginBounds.Right - e.MarginBounds.Left) \ 9

            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth, YPosition, e.MarginBounds.Left + ColumnsWidth, e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 2, YPosition, e.MarginBounds.Left + ColumnsWidth * 2, e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 3, YPosition, e.MarginBounds.Left + ColumnsWidth * 3, e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2, YPosition, e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2, e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + (ColumnsWidth * 5 + ColumnsWidth \ 2), YPosition, e.MarginBounds.Left + (ColumnsWidth * 5 + ColumnsWidth \ 2), e.MarginBounds.Bottom)
            e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + (ColumnsWidth * 6 + ColumnsWidth \ 2), YPosition, e.MarginBounds.Left + (ColumnsWidth * 6 + ColumnsWidth \ 2), e.MarginBounds.Bottom)

            e.Graphics.DrawString(RM.GetString("Mem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
            e.Graphics.DrawString(RM.GetString("AptNo", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
            e.Graphics.DrawString("ID", FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
            e.Graphics.DrawString(RM.GetString("DIPS", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 3 + 5), YPosition + 5)
            e.Graphics.DrawString(RM.GetString("BlockID", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2 + 5), YPosition + 5)
            ' For the 4283, 4384, CST2310 and CST2210 menus this column shows the floor from
            ' characters 37–39; for the others it shows the code from characters 15–20. The row
            ' loops make the same choice.
            If mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Or mainForm.mnuCST2310.Checked Or mainForm.mnuCST2210.Checked Then
                e.Graphics.DrawString(RM.GetString("Floor", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 5)
            Else
                e.Graphics.DrawString(RM.GetString("Code", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 5)
            End If

            e.Graphics.DrawString(RM.GetString("Name", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + (ColumnsWidth * 6 + ColumnsWidth \ 2) + 5), YPosition + 5)
            ' Rows start below the 20-unit heading band.
            YPosition = YPosition + 20

            ' Walks all 999 apartment slots from slot 0 every time page 1 is drawn. The fields are
            ' fixed-width, 1-based for Mid: memory 1–3, apartment number 4–9, ID 10–12, block
            ' 13–14, code 15–20, name 21–36 and floor 37–39. Mid returns an empty string when a
            ' field starts past the record's end, so short records read as blank fields.
            For i = 0 To 998
                sData = fVXDatFiles(i)
                ' A record is listed when its apartment number, ID, code or name holds
                ' text. A record with only its memory number is skipped but still counts toward
                ' the page-break check.
                If Trim(Mid(sData, 4, 6)) <> "" Or Trim(Mid(sData, 10, 3)) <> "" Or _
                Trim(Mid(sData, 15, 6)) <> "" Or Trim(Mid(sData, 21, 16)) <> "" Then

                    ' Row text is drawn 15 units below the row top, near the middle of the 40-unit
                    ' row beside the DIP picture. The apartment number is indented 15 units rather
                    ' than 5.
                    e.Graphics.DrawString(Trim(Mid(sData, 1, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 15)
                    e.Graphics.DrawString(Trim(Mid(sData, 4, 6)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 15), YPosition + 15)
                    e.Graphics.DrawString(Trim(Mid(sData, 10, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 15)

                    ' The ID field doubles as the DIP setting. dips turns it into a shape map
                    ' anchored 12 units inside the DIPS column and 1 unit below the row top; a
                    ' blank or non-numeric ID gives an empty map and no picture.
                    AptTempData = dips(Trim(Mid(sData, 10, 3)), CInt(e.MarginBounds.Left + ColumnsWidth * 3 + 12), CInt(YPosition + 1))

                    '50 = startbit
                    '100 = Rectangle(No more fill)
                    '200 = Filled
                    If AptTempData.Count <> 0 Then
                        ' Each shape's value says how to draw it: 200 is a filled switch lever, 50
                        ' places the ON caption, 1 to 8 place that switch number as text, and
                        ' anything else (100) is a grey outline. For captions and numbers only the
                        ' rectangle's corner is used, not its size.
                        For Each pt As Rectangle In AptTempData.Keys
                            If AptTempData(pt) = 200 Then
                                e.Graphics.FillRectangle(Brushes.Black, pt)
                            ElseIf AptTempData(pt) = 50 Then
                                e.Graphics.DrawString("ON", FontData6, Brushes.Black, pt.X, pt.Y)
                            ElseIf AptTempData(pt) >= 1 And AptTempData(pt) <= 8 Then
                                e.Graphics.DrawString(AptTempData(pt), FontData6, Brushes.Black, pt.X, pt.Y)
                            Else
                                e.Graphics.DrawRectangle(Pens.DarkGray, pt)
                            End If
                        Next
                    End If

                    ' Block ID from characters 13–14, in the half-width column after the DIP
                    ' column.
                    e.Graphics.DrawString(Trim(Mid(sData, 13, 2)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2 + 5), YPosition + 15)
                    ' Same menu test as the heading. The listing test above still checks
                    ' characters 15–20 and not the floor, so a record whose only data is a floor
                    ' is not listed.
                    If mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Or mainForm.mnuCST2310.Checked Or mainForm.mnuCST2210.Checked Then
                        e.Graphics.DrawString(Trim(Mid(sData, 37, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 15)
                    Else
                        e.Graphics.DrawString(Trim(Mid(sData, 15, 6)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 15)
                    End If
                    e.Graphics.DrawString(Trim(Mid(sData, 21, 16)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + ColumnsWidth \ 2 + 5), YPosition + 15)
                    ' Each listed apartment takes 40 units, enough for the 35-unit DIP picture.
                    YPosition = YPosition + 40
                End If
                ' Checked after every slot, listed or not, so the page stops once fewer than 40
                ' units remain below the next row. TempAptIndex then holds the following slot for
                ' the next page. If no break happens, the field keeps its earlier value, and the
                ' code below reads 0 as the end of the list. When the break falls on slot 998, the
                ' next page starts at 999, its loop does not run, and that page carries only
                ' headings.
                If YPosition + 40 >= e.MarginBounds.Bottom Then
                    TempAptIndex = i + 1
                    Exit For
                End If
            Next

            ' The footer goes 20 units below the bottom margin, inside the margin area. The data
            ' file name follows after five spaces when there is one.
            sData = RM.GetString("Page", culture) & " " & CStr(fPageNumber)
            If Trim(fVXDatFiles.DataFileName) <> "" Then
                sData = sData & "     " & Trim(fVXDatFiles.DataFileName)
            End If
            e.Graphics.DrawString(sData, FontHead8, Brushes.Black, e.MarginBounds.Left + 5, e.MarginBounds.Bottom + 20)
            ' A zero index means the apartment list ended on this page. The 4212 and 4312 menus go
            ' on to the code list and the 4283 and 4384 menus to the fob list; all other devices
            ' end the document here.
            If TempAptIndex = 0 Then
                If mainForm.mnu4212.Checked Or mainForm.mnu4312.Checked Then
                    PrintWhat = "CODES"
                    e.HasMorePages = True
                ElseIf mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Then
                    PrintWhat = "PROX"
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Else

                ' Apartments remain. PrintWhat is left as it is, so the next page continues the
                ' apartment list only while it is still empty, as it is after the constructor or
                ' the print button clears it.
                e.HasMorePages = True
            End If
            ' Every page, first or later, adds exactly one here or in the matching line below; the
            ' range-skipping loop depends on that.
            fPageNumber = fPageNumber + 1
        Else
            ' Continuation pages start 20 units below the top margin and have no logo.
            YPosition = e.MarginBounds.Top + 20

            ' A section without its own case, including the empty value, falls to Case Else, which
            ' continues the apartment list.
            Select Case PrintWhat
                Case Is = "CODES"
                    ' Section title in 12-point bold; the table starts 30 units lower.
                    e.Graphics.DrawString(RM.GetString("CodedAccess", culture), FontHead2, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                    YPosition = YPosition + 30

                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Right, YPosition)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + 20, e.MarginBounds.Right, YPosition + 20)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, e.MarginBounds.Bottom, e.MarginBounds.Right, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, e.MarginBounds.Bottom)


                    ' Fifths, with rules at 1, 2 and 4, so the code column spans two fifths. For a
                    ' 650-wide margin at 100, a fifth is 130 and the rules fall at 230, 360 and
                    ' 620.
                    ColumnsWidth = (e.MarginBounds.Right - e.MarginBounds.Left) \ 5


                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth, YPosition, e.MarginBounds.Left + ColumnsWidth, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 2, YPosition, e.MarginBounds.Left + ColumnsWidth * 2, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 4, YPosition, e.MarginBounds.Left + ColumnsWidth * 4, e.MarginBounds.Bottom)
                    e.Graphics.DrawString(RM.GetString("Mem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("UserMem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("Code", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("Enable", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + 5), YPosition + 5)
                    YPosition = YPosition + 20

                    ' The start index is copied before TempAptIndex is cleared, so a page that
                    ' finishes the list leaves 0 behind and the end-of-page logic moves on. When a
                    ' section is entered from the previous one, the field is already 0 and the
                    ' list starts at its first entry.
                    DipsTest = TempAptIndex
                    TempAptIndex = 0
                    'Print the codes
                    For i = DipsTest To 2799 'i = Mem
                        ' Code records are read from store index 1300 upward, so i from 0 to 2799
                        ' covers indexes 1300 to 4099.
                        sData = fVXDatFiles(i + 1300)
                        ' Fields: memory 1–4, user memory 5–7, code 8–13 and an enable flag at 14.
                        ' Only entries with a code are listed, and the flag prints Enabled only
                        ' when it is exactly 1.
                        If Trim(Mid(sData, 8, 6)) <> "" Then
                            e.Graphics.DrawString(Trim(Mid(sData, 1, 4)), FontData8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                            e.Graphics.DrawString(Trim(Mid(sData, 5, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                            e.Graphics.DrawString(Trim(Mid(sData, 8, 6)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
                            If Trim(Mid(sData, 14, 1)) = "1" Then
                                e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + 5), YPosition + 5)
                            Else
                                e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + 5), YPosition + 5)
                            End If
                            YPosition = YPosition + 20
                        End If
                        ' Rows here are 20 units high, so the page stops once fewer than 20 units
                        ' remain. As in the apartment loop, the check also runs for skipped
                        ' entries.
                        If YPosition + 20 >= e.MarginBounds.Bottom Then
                            TempAptIndex = i + 1
                            Exit For
                        End If
                    Next

                Case Is = "PROX"

                    ' The 4283 and 4384 fob table has no enable column and gives four sevenths to
                    ' a 20-character field at 31–50 in place of user memory. Other devices get
                    ' two-seventh site and user code columns plus an enable column.
                    If mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Then
                        e.Graphics.DrawString(RM.GetString("ProxAccess", culture), FontHead2, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                        YPosition = YPosition + 30

                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Right, YPosition)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + 20, e.MarginBounds.Right, YPosition + 20)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, e.MarginBounds.Bottom, e.MarginBounds.Right, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, e.MarginBounds.Bottom)


                        ' Sevenths, with rules at 1, 5 and 6. For a 650-wide margin at 100, a
                        ' seventh is 92 and the rules fall at 192, 560 and 652.
                        ColumnsWidth = (e.MarginBounds.Right - e.MarginBounds.Left) \ 7


                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth, YPosition, e.MarginBounds.Left + ColumnsWidth, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 5, YPosition, e.MarginBounds.Left + ColumnsWidth * 5, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 6, YPosition, e.MarginBounds.Left + ColumnsWidth * 6, e.MarginBounds.Bottom)
                        e.Graphics.DrawString(RM.GetString("Mem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("UserMem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("SiteCode", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("UserCode", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + 5), YPosition + 5)
                        YPosition = YPosition + 20

                        DipsTest = TempAptIndex
                        TempAptIndex = 0
                        'Print the FOBs
                        For i = DipsTest To 2799 'i = Mem
                            ' Fob records come from store index 5000 upward, so i from 0 to 2799
                            ' covers indexes 5000 to 7799.
                            sData = fVXDatFiles(i + 5000)
                            ' An entry is listed when characters 8–23, the site and user codes
                            ' together, hold text.
                            If Trim(Mid(sData, 8, 16)) <> "" Then
                                e.Graphics.DrawString(Trim(Mid(sData, 1, 4)), FontData8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                                ' An exception while drawing this field is caught, which leaves
                                ' the cell empty and keeps the rest of the row.
                                Try
                                    e.Graphics.DrawString(Trim(Mid(sData, 31, 20)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                                Catch ex As Exception
                                End Try
                                ' Site code is characters 8–15 and user code is 16–23, eight
                                ' characters each.
                                e.Graphics.DrawString(Trim(Mid(sData, 8, 8)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + 5), YPosition + 5)
                                e.Graphics.DrawString(Trim(Mid(sData, 16, 8)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + 5), YPosition + 5)
                                YPosition = YPosition + 20
                            End If
                            If YPosition + 20 >= e.MarginBounds.Bottom Then
                                TempAptIndex = i + 1
                                Exit For
                            End If

                        Next
                    Else
                        e.Graphics.DrawString(RM.GetString("ProxAccess", culture), FontHead2, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                        YPosition = YPosition + 30

                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Right, YPosition)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + 20, e.MarginBounds.Right, YPosition + 20)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, e.MarginBounds.Bottom, e.MarginBounds.Right, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, e.MarginBounds.Bottom)


                        ' Sevenths, with rules at 1, 2, 4 and 6: memory, user memory, two-seventh
                        ' site and user code columns, then the enable column.
                        ColumnsWidth = (e.MarginBounds.Right - e.MarginBounds.Left) \ 7
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth, YPosition, e.MarginBounds.Left + ColumnsWidth, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 2, YPosition, e.MarginBounds.Left + ColumnsWidth * 2, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 4, YPosition, e.MarginBounds.Left + ColumnsWidth * 4, e.MarginBounds.Bottom)
                        e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 6, YPosition, e.MarginBounds.Left + ColumnsWidth * 6, e.MarginBounds.Bottom)
                        e.Graphics.DrawString(RM.GetString("Mem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("UserMem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("SiteCode", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("UserCode", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + 5), YPosition + 5)
                        e.Graphics.DrawString(RM.GetString("Enable", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + 5), YPosition + 5)
                        YPosition = YPosition + 20

                        DipsTest = TempAptIndex
                        TempAptIndex = 0
                        'Print the FOBs
                        For i = DipsTest To 2799 'i = Mem
                            ' Same store range and listing test as the fob loop above, with the
                            ' same 20-unit rows and break rule.
                            sData = fVXDatFiles(i + 5000)
                            If Trim(Mid(sData, 8, 16)) <> "" Then
                                e.Graphics.DrawString(Trim(Mid(sData, 1, 4)), FontData8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                                e.Graphics.DrawString(Trim(Mid(sData, 5, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                                e.Graphics.DrawString(Trim(Mid(sData, 8, 8)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
                                e.Graphics.DrawString(Trim(Mid(sData, 16, 8)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + 5), YPosition + 5)

                                ' The enable flag is character 24; only an exact 1 prints Enabled.
                                If Trim(Mid(sData, 24, 1)) = "1" Then
                                    e.Graphics.DrawString(RM.GetString("Enabled", culture), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + 5), YPosition + 5)
                                Else
                                    e.Graphics.DrawString(RM.GetString("Disabled", culture), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + 5), YPosition + 5)
                                End If
                                YPosition = YPosition + 20
                            End If
                            If YPosition + 20 >= e.MarginBounds.Bottom Then
                                TempAptIndex = i + 1
                                Exit For
                            End If
                        Next

                    End If

                ' Apartment rows carried over from page 1 or an earlier continuation page. The
                ' grid and columns match page 1, but the table starts near the top margin, so more
                ' rows fit.
                Case Else
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Right, YPosition)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition + 20, e.MarginBounds.Right, YPosition + 20)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, e.MarginBounds.Bottom, e.MarginBounds.Right, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left, YPosition, e.MarginBounds.Left, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Right, YPosition, e.MarginBounds.Right, e.MarginBounds.Bottom)


                    ColumnsWidth = (e.MarginBounds.Right - e.MarginBounds.Left) \ 9

                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth, YPosition, e.MarginBounds.Left + ColumnsWidth, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 2, YPosition, e.MarginBounds.Left + ColumnsWidth * 2, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 3, YPosition, e.MarginBounds.Left + ColumnsWidth * 3, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2, YPosition, e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2, e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + (ColumnsWidth * 5 + ColumnsWidth \ 2), YPosition, e.MarginBounds.Left + (ColumnsWidth * 5 + ColumnsWidth \ 2), e.MarginBounds.Bottom)
                    e.Graphics.DrawLine(PenLine, e.MarginBounds.Left + (ColumnsWidth * 6 + ColumnsWidth \ 2), YPosition, e.MarginBounds.Left + (ColumnsWidth * 6 + ColumnsWidth \ 2), e.MarginBounds.Bottom)

                    e.Graphics.DrawString(RM.GetString("Mem", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("AptNo", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("ID", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("DIPS", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 3 + 5), YPosition + 5)
                    e.Graphics.DrawString(RM.GetString("BlockID", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2 + 5), YPosition + 5)
                    If mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Or mainForm.mnuCST2310.Checked Or mainForm.mnuCST2210.Checked Then
                        e.Graphics.DrawString(RM.GetString("Floor", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 5)
                    Else
                        e.Graphics.DrawString(RM.GetString("Code", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 5)
                    End If
                    e.Graphics.DrawString(RM.GetString("Name", culture), FontHead8, Brushes.Black, (e.MarginBounds.Left + (ColumnsWidth * 6 + ColumnsWidth \ 2) + 5), YPosition + 5)
                    YPosition = YPosition + 20

                    DipsTest = TempAptIndex
                    TempAptIndex = 0

                    ' Same listing test and 40-unit rows as on page 1, resumed from the saved
                    ' slot.
                    For i = DipsTest To 998 'i = Mem
                        sData = fVXDatFiles(i)
                        If Trim(Mid(sData, 4, 6)) <> "" Or Trim(Mid(sData, 10, 3)) <> "" Or _
                        Trim(Mid(sData, 15, 6)) <> "" Or Trim(Mid(sData, 21, 16)) <> "" Then

                            ' Text here is drawn 5 units below the row top rather than 15, and the
                            ' apartment number is indented 5 units rather than 15.
                            e.Graphics.DrawString(Trim(Mid(sData, 1, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + 5), YPosition + 5)
                            e.Graphics.DrawString(Trim(Mid(sData, 4, 6)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth + 5), YPosition + 5)
                            e.Graphics.DrawString(Trim(Mid(sData, 10, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 2 + 5), YPosition + 5)
                            AptTempData = dips(Trim(Mid(sData, 10, 3)), CInt(e.MarginBounds.Left + ColumnsWidth * 3 + 12), CInt(YPosition + 1))
                            If AptTempData.Count <> 0 Then
                                For Each pt As Rectangle In AptTempData.Keys
                                    If AptTempData(pt) = 200 Then
                                        e.Graphics.FillRectangle(Brushes.Black, pt)
                                    ElseIf AptTempData(pt) = 50 Then
                                        e.Graphics.DrawString("ON", FontData6, Brushes.Black, pt.X, pt.Y)
                                    ElseIf AptTempData(pt) >= 1 And AptTempData(pt) <= 8 Then
                                        e.Graphics.DrawString(AptTempData(pt), FontData6, Brushes.Black, pt.X, pt.Y)
                                    Else
                                        e.Graphics.DrawRectangle(Pens.DarkGray, pt)
                                    End If
                                Next
                            End If

                            e.Graphics.DrawString(Trim(Mid(sData, 13, 2)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 4 + ColumnsWidth \ 2 + 5), YPosition + 5)
                            If mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Or mainForm.mnuCST2310.Checked Or mainForm.mnuCST2210.Checked Then
                                e.Graphics.DrawString(Trim(Mid(sData, 37, 3)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 5)
                            Else
                                e.Graphics.DrawString(Trim(Mid(sData, 15, 6)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 5 + ColumnsWidth \ 2 + 5), YPosition + 5)
                            End If
                            e.Graphics.DrawString(Trim(Mid(sData, 21, 16)), FontData8, Brushes.Black, (e.MarginBounds.Left + ColumnsWidth * 6 + ColumnsWidth \ 2 + 5), YPosition + 5)
                            YPosition = YPosition + 40
                        End If
                        ' Same break rule as on page 1: stop when fewer than 40 units are left and
                        ' remember the next slot.
                        If YPosition + 40 >= e.MarginBounds.Bottom Then
                            TempAptIndex = i + 1
                            Exit For
                        End If
                    Next

            End Select
            ' Continuation pages get the same footer as page 1.
            sData = RM.GetString("Page", culture) & " " & CStr(fPageNumber)
            If Trim(fVXDatFiles.DataFileName) <> "" Then
                sData = sData & "     " & Trim(fVXDatFiles.DataFileName)
            End If
            e.Graphics.DrawString(sData, FontHead8, Brushes.Black, e.MarginBounds.Left + 5, e.MarginBounds.Bottom + 20)
            ' When the current section ended on this page, the next one depends on the device menu
            ' and the section just finished. For the 4212 and 4312: apartments, then CODES, then
            ' PROX, then done. For the 4283 and 4384: apartments, then PROX, then done. Other
            ' devices end after the apartments. A 4312 with short lists therefore prints three
            ' pages: page 1, a code page and a fob page.
            If TempAptIndex = 0 Then
                If mainForm.mnu4212.Checked Or mainForm.mnu4312.Checked Then
                    If PrintWhat = "" Then
                        PrintWhat = "CODES"
                        e.HasMorePages = True
                    ElseIf PrintWhat = "CODES" Then
                        PrintWhat = "PROX"
                        e.HasMorePages = True
                    Else
                        e.HasMorePages = False
                    End If
                ElseIf mainForm.mnu4283.Checked Or mainForm.mnu4384.Checked Then
                    If PrintWhat = "" Then
                        PrintWhat = "PROX"
                        e.HasMorePages = True
                    Else
                        e.HasMorePages = False
                    End If
                Else
                    e.HasMorePages = False
                End If
            Else
                ' The section continues on the next page from TempAptIndex.
                e.HasMorePages = True
            End If
            fPageNumber = fPageNumber + 1
        End If
        ' A ranged pass ends after its To page.
        If APrintRangeTo > 0 And fPageNumber > APrintRangeTo Then e.HasMorePages = False

        ' Runs only after an unranged pass, preview or printer, has drawn its last page. By then
        ' fPageNumber has been advanced past that page, so the count is fPageNumber − 1: after
        ' three pages it is 4, the label reads 1 of 3 and the up button is enabled.
        If APrintRangeFrom = 0 And APrintRangeTo = 0 Then
            If Not e.HasMorePages Then
                LaPageNo.Text = "1 " & RM.GetString("Laof", culture) & " " & fPageNumber - 1.ToString
                If fPageNumber > 2 Then
                    BuPageUp.Enabled = True
                    ' One page leaves fPageNumber at 2, so this branch needs at least two pages; a
                    ' single page is stored as 1 and the up button is not changed.
                    TotalPrintPages = fPageNumber - 1
                Else
                    TotalPrintPages = 1
                End If
                ' From here on, fPageNumber is the shown preview page, 1, and StartPage is its
                ' zero-based index. The next pass relies on this reset to begin with the
                ' first-page layout.
                fPageNumber = 1
                PrintPreviewControl1.StartPage = fPageNumber - 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the DIP switch picture for one apartment ID as a map from rectangle to drawing code,
    ''' which PrintPage's loops render. The map holds a frame, an ON caption, eight switch numbers,
    ''' eight slots and one 6×6 lever per switch. TempX and TempY are the picture's top-left anchor.
    ''' Each of the low eight bits drives one switch, with bit 0 as switch 1 at the left; a set bit
    ''' puts the lever at the top of its slot, a clear one at the bottom.
    ''' </summary>
    Private Function dips(ByVal DipSettings As String, ByVal TempX As Integer, ByVal TempY As Integer)
        Dim APointsColl As New Dictionary(Of Rectangle, Integer)
        Dim i As Integer
        Dim ADips As Integer
        Dim rekt As Rectangle
        Dim iLoop As Integer, Dip9Width As Integer, Dip9Height As Integer, WhiteSpaceY As Integer, WhiteSpaceX As Integer

        ' A blank or non-numeric ID returns the empty map, and the caller then draws nothing in
        ' the DIPS cell.
        If DipSettings = "" Then Return APointsColl
        If Not IsNumeric(DipSettings) Then Return APointsColl
        ' IsNumeric also accepts signed and decimal text, which CInt rounds to a whole number. A
        ' negative value passes none of the tests below, so all its levers are drawn down.
        ADips = CInt(DipSettings)

        ' Levers are 6×6 squares. Each slot is WhiteSpaceX wide and WhiteSpaceY tall (6 × 16), so
        ' a lever fits at the slot's top (offset 11) or bottom (offset 21, ending at 27).
        Dip9Height = 6 'Black Rect Height
        Dip9Width = 6 'Black Rect Width 
        WhiteSpaceX = 6 'White space between rectangles
        WhiteSpaceY = 16 'White space between rectangles
        ' Size of the frame and of the caption and number keys. Only the frame is drawn at this
        ' size, spanning TempX + 3 to TempX + 73 and TempY + 1 to TempY + 36, which stays inside
        ' the 40-unit row when TempY is the row top plus 1.
        Dim BoxWidth As Integer = 70
        Dim BoxHeight As Integer = 35

        'This will contain the X,Y, the width and the heigth
        rekt.X = TempX + 3
        rekt.Y = TempY + 1
        rekt.Width = BoxWidth
        rekt.Height = BoxHeight
        ' Code 100 is drawn as an outline; here it is the frame around the whole picture.
        APointsColl.Add(rekt, 100)

        rekt.X = TempX + 6
        rekt.Y = TempY + 1
        rekt.Width = BoxWidth
        rekt.Height = BoxHeight
        ' Code 50 marks where the ON caption is written, above switch 1.
        APointsColl.Add(rekt, 50)

        'add from 3 to 10 address pins
        For iLoop = 0 To 7

            ' Switch numbers 1 to 8 go below the slots, 8 units apart, in the same columns as the
            ' slots and levers.
            rekt.X = TempX + 6 + iLoop * 8
            rekt.Y = TempY + 27
            rekt.Width = BoxWidth
            rekt.Height = BoxHeight
            APointsColl.Add(rekt, iLoop + 1)

        Next

        'Add From 1 to 8
        For iLoop = 0 To 7
            ' Eight slot outlines, also code 100, in the same 8-unit columns, running from TempY +
            ' 11 to TempY + 27.
            rekt.X = TempX + 6 + iLoop * 8
            rekt.Y = TempY + 11
            rekt.Width = WhiteSpaceX
            rekt.Height = WhiteSpaceY
            APointsColl.Add(rekt, 100)
        Next

        'Add 9/10
        If ADips >= 128 Then
            ' Bits are tested from 128 down, and each weight is subtracted once when set, so
            ' switch 8 (column 7, x + 56) is decided first. For an ID of 5: weights 128 to 8 are
            ' clear (levers down), 4 is set (switch 3 up, remainder 1), 2 is clear, and 1 is set
            ' (switch 1 up).
            rekt.X = TempX + 6 + 56
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ' Only values 0 to 255 map to their own binary pattern. An ID of 300 becomes 172 here,
            ' and every later test still passes, so all eight levers show up.
            ADips = ADips - 128
        Else
            rekt.X = TempX + 6 + 56
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If

        'Add 11
        If ADips >= 64 Then
            ' Weight 64, column 6 (x + 48), switch 7.
            rekt.X = TempX + 6 + 48
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 64
        Else
            rekt.X = TempX + 6 + 48
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If

        'Add 12
        If ADips >= 32 Then
            ' Weight 32, column 5 (x + 40), switch 6.
            rekt.X = TempX + 6 + 40
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 32
        Else
            rekt.X = TempX + 6 + 40
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If

        'Add 13
        If ADips >= 16 Then
            ' Weight 16, column 4 (x + 32), switch 5.
            rekt.X = TempX + 6 + 32
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 16
        Else
            rekt.X = TempX + 6 + 32
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If

        'Add It 14
        If ADips >= 8 Then
            ' Weight 8, column 3 (x + 24), switch 4.
            rekt.X = TempX + 6 + 24
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 8
        Else
            rekt.X = TempX + 6 + 24
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If

        'Add 15
        If ADips >= 4 Then
            ' Weight 4, column 2 (x + 16), switch 3.
            rekt.X = TempX + 6 + 16
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 4
        Else
            rekt.X = TempX + 6 + 16
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If

        ' Weight 2, column 1 (x + 8), switch 2.
        If ADips >= 2 Then
            rekt.X = TempX + 6 + 8
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 2
        Else
            rekt.X = TempX + 6 + 8
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If


        ' Weight 1, column 0, switch 1; this is the last test, and the remainder is not read after
        ' it.
        If ADips >= 1 Then
            rekt.X = TempX + 6
            rekt.Y = TempY + 11
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
            ADips = ADips - 2
        Else
            rekt.X = TempX + 6
            rekt.Y = TempY + 21
            rekt.Width = Dip9Height
            rekt.Height = Dip9Width
            APointsColl.Add(rekt, 200)
        End If
        ' The dictionary rejects duplicate keys, and every rectangle added differs from the others
        ' in position or size. Adding a new shape at an existing rectangle would make Add throw.
        Return APointsColl
    End Function

    ''' <summary>
    ''' Maps the zoom box's preset texts to a preview scale; any other text leaves the zoom
    ''' unchanged.
    ''' </summary>
    Private Sub TSCZoom_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSCZoom.TextChanged
        Select Case TSCZoom.Text
            Case "25%"
                PrintPreviewControl1.Zoom = 0.25
            Case "50%"
                PrintPreviewControl1.Zoom = 0.5
            Case "100%"
                PrintPreviewControl1.Zoom = 1
            Case "150%"
                PrintPreviewControl1.Zoom = 1.5
            Case "200%"
                PrintPreviewControl1.Zoom = 2
            Case "500%"
                PrintPreviewControl1.Zoom = 5
        End Select
    End Sub

    ''' <summary>
    ''' Runs a new pass to the printer. PrintWhat and TempAptIndex are cleared so the pass starts with
    ''' the apartment list at its first record.
    ''' </summary>
    Private Sub TSBPrint_Click(ByVal sender As System.Object, _
                     ByVal e As System.EventArgs) Handles TSBPrint.Click
        Dim AnEx As Exception
        PrintWhat = ""
        TempAptIndex = 0
        fPageNumberTemp = fPageNumber
        ' The dialog opens preset to the whole document, whose length is known only after the
        ' preview has rendered; with no page rendered (no printer) it is 0 to 0, since a From
        ' page past the To page makes ShowDialog throw.
        APrintDialog.PrinterSettings.FromPage = Math.Min(1, TotalPrintPages)
        APrintDialog.PrinterSettings.ToPage = TotalPrintPages
        ' Cancelling the dialog prints nothing, but the range and page state are still cleared
        ' below.
        If APrintDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            If APrintDialog.PrinterSettings.PrintRange = Printing.PrintRange.SomePages Then
                ' A From page outside 1 to the known page count falls back to 1, and a To page
                ' outside it falls back to the last page. With TotalPrintPages at 5, a range of 0
                ' to 9 becomes 1 to 5.
                If APrintDialog.PrinterSettings.FromPage > 0 And APrintDialog.PrinterSettings.FromPage <= TotalPrintPages Then
                    APrintRangeFrom = APrintDialog.PrinterSettings.FromPage
                Else
                    APrintRangeFrom = 1
                End If
                If APrintDialog.PrinterSettings.ToPage > 0 And APrintDialog.PrinterSettings.ToPage <= TotalPrintPages Then
                    APrintRangeTo = APrintDialog.PrinterSettings.ToPage
                Else
                    APrintRangeTo = TotalPrintPages
                End If
                ' The pass starts at page 1; PrintPage lays out the pages before From unprinted.
                fPageNumber = 1
            Else
                ' All pages: both range fields at 0 mark the pass as unranged, which also lets its
                ' last page refresh the stored page count.
                APrintRangeFrom = 0
                APrintRangeTo = 0
                fPageNumber = 1
            End If
            ' Only the printer, copies and collation are copied from the dialog; PrintPage applies
            ' the range itself through the range fields.
            aPrintDocument.PrinterSettings.PrinterName = APrintDialog.PrinterSettings.PrinterName
            aPrintDocument.PrinterSettings.Copies = APrintDialog.PrinterSettings.Copies
            aPrintDocument.PrinterSettings.Collate = APrintDialog.PrinterSettings.Collate
            Try
                ' Mono's preview control leaves its preview controller on the document; the pass
                ' goes to the printer only through a printer controller.
                aPrintDocument.PrintController = New Printing.StandardPrintController
                ' Print runs every PrintPage call of the pass before it returns. An exception from
                ' it is caught, so the state below is still reset.
                aPrintDocument.Print()
            Catch ex As Exception
                AnEx = ex
            End Try
        End If

        ' Back to unranged with the counter at 1, so a later preview render or print starts with
        ' the first-page layout. The down button is disabled to match page 1.
        APrintRangeFrom = 0
        APrintRangeTo = 0
        fPageNumber = 1
        BuPageDown.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes the preview window.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
                ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the next preview page. fPageNumber is the shown page, counted from 1, and StartPage is
    ''' its zero-based index. On a 3-page document, two clicks reach page 3, set StartPage to 2 and
    ''' disable this button.
    ''' </summary>
    Private Sub BuPageUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuPageUp.Click
        fPageNumber = fPageNumber + 1
        If fPageNumber >= TotalPrintPages Then BuPageUp.Enabled = False
        LaPageNo.Text = fPageNumber.ToString & " " & RM.GetString("Laof", culture) & " " & TotalPrintPages.ToString
        PrintPreviewControl1.StartPage = fPageNumber - 1
        BuPageDown.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows the previous page and disables itself on page 1. The up button is re-enabled because a
    ''' later page now exists.
    ''' </summary>
    Private Sub BuPageDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuPageDown.Click
        fPageNumber = fPageNumber - 1
        If fPageNumber = 1 Then BuPageDown.Enabled = False
        PrintPreviewControl1.StartPage = fPageNumber - 1
        BuPageUp.Enabled = True
        LaPageNo.Text = fPageNumber.ToString & " " & RM.GetString("Laof", culture) & " " & TotalPrintPages.ToString
    End Sub

End Class
