Public Class PrintTests
    Inherits FormsTest

    ''' <summary>
    ''' A song of the given number of two-bar systems, with a lyric on a beat that has no chord.
    ''' </summary>
    Private Function ViewOfSystems(systems As Integer) As 譜面確認と移調
        Dim sheet = NewSheet(systems * 2, 2, "G")
        sheet.DataGridView1.Item(Col(1, 1), 4).Value = "G"
        sheet.DataGridView1.Item(Col(1, 1), 5).Value = "あ"
        sheet.DataGridView1.Item(Col(1, 2), 5).Value = "い"
        Return HandOver(sheet)
    End Function

    Private Function PagesPrinted(view As 譜面確認と移調, menu As ToolStripMenuItem) As Integer
        Dim memory As New PreviewPrintController
        view.PrintDocument1.PrintController = memory
        Answer(DialogResult.OK, Sub() menu.PerformClick(), Function(f) f.Text)
        Return memory.GetPreviewPageInfo().Length
    End Function

    <Theory>
    <InlineData(7, 1)>
    <InlineData(16, 2)>
    <InlineData(23, 3)>
    Public Sub PrintGivesSevenSystemsOnThePageOneAndNineOnEachOther(systems As Integer, pages As Integer)
        Dim view = ViewOfSystems(systems)
        Assert.Equal(pages, PagesPrinted(view, view.PrintToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub PageSetupThenPrints()
        Dim view = ViewOfSystems(8)
        Assert.Equal(2, PagesPrinted(view, view.PrintSettingsToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub PreviewShowsThePages()
        Dim view = ViewOfSystems(16)
        Assert.Equal(2, Preview(view))

        ' The preview window's print button prints the same document again.
        Dim memory As New PreviewPrintController
        view.PrintDocument1.PrintController = memory
        view.PrintDocument1.Print()
        Assert.Equal(2, memory.GetPreviewPageInfo().Length)
    End Sub

    ''' <summary>
    ''' Stands for the printer: counts the jobs that reach it.
    ''' </summary>
    Private Class Printer
        Inherits PreviewPrintController
        Public Jobs As Integer

        Public Overrides Sub OnStartPrint(document As PrintDocument, e As PrintEventArgs)
            Jobs += 1
            MyBase.OnStartPrint(document, e)
        End Sub
    End Class

    <Fact>
    Public Sub ThePreviewSendsNothingToThePrinterAndAPrintAfterItDoes()
        Dim view = ViewOfSystems(8)
        Dim printer As New Printer
        view.PrintDocument1.PrintController = printer

        Answer(DialogResult.OK, Sub() view.PrintToolStripMenuItem.PerformClick(), Function(f) f.Text)
        Assert.Equal(2, Preview(view))
        Assert.Equal(1, printer.Jobs)
        Answer(DialogResult.OK, Sub() view.PrintToolStripMenuItem.PerformClick(), Function(f) f.Text)
        Assert.Equal(2, printer.Jobs)
    End Sub

    <Fact>
    Public Sub ThePrintedPagesKeepThePreviewsPlaces()
        Dim view = ViewOfSystems(8)
        Dim file = IO.Path.GetTempFileName()
        view.PrintDocument1.PrinterSettings.PrintToFile = True
        view.PrintDocument1.PrinterSettings.PrintFileName = file
        Answer(DialogResult.OK, Sub() view.PrintSettingsToolStripMenuItem.PerformClick(), Function(f) f.Text)

        ' cairo's PostScript gives each page the box, in points, of what is drawn on it.
        Dim boxes = IO.File.ReadAllLines(file).Where(Function(l) l.StartsWith("%%PageBoundingBox:")).ToArray()
        IO.File.Delete(file)
        Assert.Equal(2, boxes.Length)
        For Each box In boxes
            Dim edges = box.Split(" "c).Skip(1).Select(AddressOf Integer.Parse).ToArray()
            ' The left margin, 100 (1/100 in), at 72 pt as in the preview, and nothing past the
            ' right edge of the A4 page (595 pt).
            Assert.InRange(edges(0), 72, 75)
            Assert.InRange(edges(2), 100, 594)
        Next
    End Sub

    <Fact>
    Public Sub AnEmptyFirstBeatTakesTheLastChordOfTheSystemAbove()
        Dim sheet = NewSheet(4, 2, "C")
        sheet.DataGridView1.Item(Col(1, 3), 4).Value = "F"
        sheet.DataGridView1.Item(Col(1, 3), 6).Value = "/A"
        sheet.DataGridView1.Item(Col(2, 2), 5).Value = "ら"
        Dim grid = Grids(HandOver(sheet))(1)
        Assert.Equal("F", grid.Item(2, 4).Value)
        Assert.Equal("/A", grid.Item(2, 6).Value)
    End Sub

End Class
