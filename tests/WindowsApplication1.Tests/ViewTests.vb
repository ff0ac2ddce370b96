''' <summary>
''' Checks the view's transposition, sharp/flat spelling, system layout, close confirmation and help
''' menu through its own controls. Chart joins four cells of the first system with bar 2's opening
''' column into one string.
''' </summary>
Public Class ViewTests
    Inherits FormsTest

    ''' <summary>
    ''' Bar 1: D on beat 1, F♯ with the bass /A on beat 3; bar 2: B♭ on beat 1.
    ''' </summary>
    Private Function ViewOfSongInD() As 譜面確認と移調
        Dim sheet = NewSheet(2, 4, "D")
        sheet.DataGridView1.Item(Col(1, 1), 4).Value = "D"
        sheet.DataGridView1.Item(Col(1, 3), 4).Value = "F♯"
        sheet.DataGridView1.Item(Col(1, 3), 6).Value = "/A"
        sheet.DataGridView1.Item(Col(2, 1), 4).Value = "B♭"
        Return HandOver(sheet)
    End Function

    Private Function Chart(view As 譜面確認と移調) As String
        Dim grid = Grids(view)(0)
        ' Col(2, 0) is bar 2's opening column, whose chord row holds the bar line "|"; it checks
        ' that transposition leaves the markers alone.
        Return String.Join(" ", {grid.Item(Col(1, 1), 4).Value, grid.Item(Col(1, 3), 4).Value, grid.Item(Col(1, 3), 6).Value, grid.Item(Col(2, 1), 4).Value, grid.Item(Col(2, 0), 4).Value})
    End Function

    <Fact>
    Public Sub TransposingUpAndDownMapsChordsBassAndKeyFromTheOriginal()
        Dim view = ViewOfSongInD()

        view.NumericUpDown1.Value = 2
        ' Two semitones up from D: D→E, F♯→G♯, A→B and B♭→C, and the key label follows to E.
        Assert.Equal("E G♯ /B C |", Chart(view))
        Assert.Equal("E", view.Label8.Text)

        view.NumericUpDown1.Value = -3
        ' Minus 3 counts from the original, not from the +2 chart: D→B, F♯→D♯, A→F♯, B♭→G.
        Assert.Equal("B D♯ /F♯ G |", Chart(view))
        Assert.Equal("B", view.Label8.Text)

        view.NumericUpDown1.Value = 0
        Assert.Equal("D F♯ /A A♯ |", Chart(view))
    End Sub

    <Fact>
    Public Sub SharpOrFlatRespellsTheBlackKeys()
        Dim view = ViewOfSongInD()
        view.NumericUpDown1.Value = 1

        ' RadioButton2 spells black keys as flats: +1 gives D→E♭, F♯→G, A→B♭, B♭→B.
        view.RadioButton2.PerformClick()
        Assert.Equal("E♭ G /B♭ B |", Chart(view))
        Assert.Equal("E♭", view.Label8.Text)

        view.NumericUpDown1.Value = -1
        Assert.Equal("D♭ F /A♭ A |", Chart(view))

        view.RadioButton1.PerformClick()
        Assert.Equal("C♯ F /G♯ A |", Chart(view))
        Assert.Equal("C♯", view.Label8.Text)
    End Sub

    <Fact>
    Public Sub TheLayoutPlacesTheSystemsLeftWithTheIndentOrCentred()
        Dim view = HandOver(NewSheet(6, 4, "C"))
        ' The default left layout with no indent puts the first system at (10, 5).
        Assert.Equal(New Point(10, 5), Grids(view)(0).Location)

        view.NumericUpDown2.Value = 30
        view.Button1.PerformClick()
        Dim systems = Grids(view)
        Assert.Equal(2, systems.Length)
        ' The indent moves the second system from x 10 to 40, and systems are placed 100 pixels
        ' apart: 5, then 105.
        Assert.Equal(New Point(40, 105), systems(1).Location)

        view.RadioButton4.PerformClick()
        view.Button1.PerformClick()
        systems = Grids(view)
        Assert.Equal(2, systems.Length)
        ' A centred system sits at half of 970 minus its width, and choosing centre also resets
        ' the indent to 0.
        Assert.Equal(CInt((970 - systems(0).Width) / 2), systems(0).Location.X)
        Assert.Equal(0, view.NumericUpDown2.Value)

        ' The view opened again shows the centred layout it was left in, and keeps it.
        view.ChordSheetCreation_EnToolStripMenuItem.PerformClick()
        view = HandOver(Application.OpenForms.OfType(Of コード入力シート)().Single())
        ' The sheet keeps a layout the view has already chosen, so the reopened view starts
        ' centred.
        Assert.True(view.RadioButton4.Checked)
        view.Button1.PerformClick()
        Assert.Equal(CInt((970 - Grids(view)(0).Width) / 2), Grids(view)(0).Location.X)
    End Sub

    <Fact>
    Public Sub CloseAsksFirst()
        Dim view = HandOver(NewSheet(1, 4, "C"))

        Dim asked = Answer(DialogResult.Cancel, Sub() view.CloseToolStripMenuItem.PerformClick(), Function(f) f.Text)
        Assert.Equal("確認", asked)
        Assert.False(view.IsDisposed)

        Answer(DialogResult.OK, Sub() view.CloseToolStripMenuItem.PerformClick(), Function(f) f.Text)
        Assert.True(view.IsDisposed)
    End Sub

    <Fact>
    Public Sub HelpShowsTheAboutBoxAndTheVersionMessage()
        Dim view = HandOver(NewSheet(1, 4, "C"))
        Dim info = Global.WindowsApplication1.My.MyProject.Application.Info

        Dim about = Answer(DialogResult.Cancel, Sub() view.UsersManualToolStripMenuItem.PerformClick(), Function(f) CType(f, AboutBox1))
        Assert.Contains(info.Title, about.Text)
        Assert.Contains(info.Version.ToString, about.LabelVersion.Text)

        Dim message = Answer(DialogResult.OK, Sub() view.VersionInformationToolStripMenuItem.PerformClick(), Function(f) f.Text)
        ' Answer returns the dialog's caption, which for the version item is ただ今準備中.
        Assert.Equal("ただ今準備中", message)
    End Sub

End Class
