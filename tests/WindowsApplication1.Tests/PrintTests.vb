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
        Dim pages = 0
        AddHandler view.PrintDocument1.PrintPage, Sub(s, e) pages += 1
        Dim shown = Answer(DialogResult.Cancel, Sub() view.PrintPreviewToolStripMenuItem1.PerformClick(),
               Function(f)
                   Dim until = Now.AddSeconds(10)
                   While pages = 0 AndAlso Now < until
                       Application.DoEvents()
                   End While
                   Return pages
               End Function)
        Assert.Equal(2, shown)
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
