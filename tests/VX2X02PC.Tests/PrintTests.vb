Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO

''' <summary>
''' The preview's pass over the pages, noting at the start of each page the list VXPrint is on
''' ("" apartments, "CODES", "PROX").
''' </summary>
Friend Class PreviewPass
    Inherits PreviewPrintController

    Public ReadOnly Lists As New List(Of String)
    Private ReadOnly Preview As VX2X02PC.VXPrint

    Public Sub New(ByVal Preview As VX2X02PC.VXPrint)
        Me.Preview = Preview
    End Sub

    Public Overrides Function OnStartPage(ByVal document As PrintDocument, ByVal e As PrintPageEventArgs) As Graphics
        Lists.Add(CStr(Program.Field(Preview, "PrintWhat")))
        Return MyBase.OnStartPage(document, e)
    End Function
End Class

''' <summary>
''' File > Print: VXPrint's pages drawn by its own PrintPage for the data on the form (the preview
''' needs a printer under Mono; the printer stand-in gives one).
''' </summary>
Public Class PrintTests

    Private ReadOnly F As VX2X02PC.mainForm = Program.StartedForm()
    Private ReadOnly Data As VX2X02PC.VXdatFiles = Program.DatFile(F)

    Private Sub Restore()
        F.mnu2202.PerformClick()
        CallPrivate(F, "PopulateListWithDefaults")
        F.UpdateView()
    End Sub

    ''' <summary>What File > Print does before its preview, then the preview's pass: the pages as PNG bytes.</summary>
    Private Function PreviewPages(Optional ByRef Lists As List(Of String) = Nothing, Optional ByRef Total As Integer = 0) As List(Of Byte())
        F.updatedatList()
        F.UpdateView()
        Using Preview As New VX2X02PC.VXPrint(Field(F, "fVXSettings"), Data)
            Dim Pass As New PreviewPass(Preview)
            Preview.aPrintDocument.PrintController = Pass
            Preview.aPrintDocument.Print()
            Lists = Pass.Lists
            Total = CInt(Field(Preview, "TotalPrintPages"))
            Return Pass.GetPreviewPageInfo().Select(Function(Page)
                                                        Using Png As New MemoryStream()
                                                            Page.Image.Save(Png, Imaging.ImageFormat.Png)
                                                            Return Png.ToArray()
                                                        End Using
                                                    End Function).ToList()
        End Using
    End Function

    ''' <summary>
    ''' 25 apartments fill two pages, 50 codes two more and 10 cards the last; Print of pages 2 to 3
    ''' prints just those two, numbered and listed as in the preview.
    ''' </summary>
    <Fact>
    Public Sub PreviewOfA4212PagesThroughApartmentsCodesAndCardsAndPrintsPages2To3()
        Try
            F.mnu4212.PerformClick()
            For Memory = 1 To 25
                Data.UpdateListLine(Memory.ToString().PadRight(3) & (100 + Memory).ToString().PadRight(6) & Memory.ToString().PadRight(3) & "1 " & (1000 + Memory).ToString().PadRight(6) & "RESIDENT " & Memory.ToString().PadRight(7) & "   10000000000000000", Memory - 1)
            Next
            For Slot = 1 To 50
                Data.UpdateListLine(Slot.ToString().PadRight(4) & (Slot Mod 25 + 1).ToString().PadRight(3) & (200000 + Slot).ToString() & "1", 1299 + Slot)
            Next
            For Slot = 1 To 10
                Data.UpdateListLine(Slot.ToString().PadRight(4) & Slot.ToString().PadRight(3) & "12      " & (34560 + Slot).ToString().PadRight(8) & "1      ", 4999 + Slot)
            Next
            F.UpdateView()
            Dim Lists As List(Of String) = Nothing, Total As Integer
            Dim Pages = PreviewPages(Lists, Total)
            Assert.Equal(5, Pages.Count)
            Assert.Equal(5, Total)
            Assert.Equal({"", "", "CODES", "CODES", "PROX"}, Lists.ToArray())
            Using Preview As New VX2X02PC.VXPrint(Field(F, "fVXSettings"), Data), Poll As New Timer With {.Interval = 20}
                Preview.aPrintDocument.PrintController = New PreviewPrintController()
                Preview.aPrintDocument.Print()
                ' Each printed page's number, and the list the next page goes on with.
                Dim Printed As New List(Of String)
                AddHandler Preview.aPrintDocument.PrintPage, Sub() Printed.Add(CInt(Field(Preview, "fPageNumber")) - 1 & " " & CStr(Field(Preview, "PrintWhat")))
                AddHandler Poll.Tick, Sub()
                                          For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(Open) Open.Modal AndAlso Open.DialogResult = DialogResult.None).ToList()
                                              Dim Range = Dialog.Controls.OfType(Of GroupBox).Single(Function(Box) Box.Text = "Print range").Controls
                                              Range.OfType(Of RadioButton).Single(Function(Choice) Choice.Text = "Pa&ges").Checked = True
                                              Dim FromTo = Range.OfType(Of TextBox).OrderBy(Function(Box) Box.Left).ToArray()
                                              FromTo(0).Text = "2" : FromTo(1).Text = "3"
                                              Dialog.AcceptButton.PerformClick()
                                          Next
                                      End Sub
                Poll.Start()
                CallPrivate(Preview, "TSBPrint_Click", Preview.TSBPrint, EventArgs.Empty)
                Assert.Equal({"2 CODES", "3 CODES"}, Printed.ToArray())
            End Using
        Finally
            Restore()
        End Try
    End Sub

    ''' <summary>Page 1 changes with the door and the language chosen on the 4212 page.</summary>
    <Fact>
    Public Sub SettingsPageOfA4212ShowsItsDoorAndLanguage()
        Try
            F.mnu4212.PerformClick()
            Dim Before = PreviewPages()(0)
            F.CBDoorNo4212.SelectedIndex = 4
            Dim WithDoor = PreviewPages()(0)
            F.CBLanguage4212.SelectedIndex = 6
            Assert.NotEqual(Before, WithDoor)
            Assert.NotEqual(WithDoor, PreviewPages()(0))
            Assert.Equal("Czech", Trim(Data(1012)))
        Finally
            Restore()
        End Try
    End Sub

    ''' <summary>A row with a one-digit code and nothing else is a row of the list.</summary>
    <Fact>
    Public Sub ApartmentWithOnlyACodeIsListed()
        Try
            Dim Before = PreviewPages()(0)
            Data.UpdateListLine("30            5     " & Space(16) & "   10000000000000000", 29)
            F.UpdateView()
            Assert.NotEqual(Before, PreviewPages()(0))
        Finally
            Restore()
        End Try
    End Sub

    ''' <summary>With no printer the preview renders no page; Print still opens its dialog (here cancelled).</summary>
    <Fact>
    Public Sub PrintBeforeAnyPageIsRenderedOpensThePrintDialog()
        Dim Opened As Boolean
        Using Preview As New VX2X02PC.VXPrint(Field(F, "fVXSettings"), Data), Poll As New Timer With {.Interval = 20}
            AddHandler Poll.Tick, Sub()
                                      For Each Dialog As Form In Application.OpenForms.Cast(Of Form).Where(Function(Open) Open.Modal).ToList()
                                          Opened = True
                                          Dialog.DialogResult = DialogResult.Cancel
                                      Next
                                  End Sub
            Poll.Start()
            CallPrivate(Preview, "TSBPrint_Click", Preview.TSBPrint, EventArgs.Empty)
        End Using
        Assert.True(Opened)
    End Sub

End Class
