''' <summary>
''' Checks that a song entered through コード入力シート's own controls reaches 譜面確認と移調 intact, and comes
''' back from it unchanged. Each test builds a chart with NewSheet, types into cells addressed by
''' Col, and hands the song over with HandOver, which closes the sheet.
''' </summary>
Public Class ChordSheetTests
    Inherits FormsTest

    <Fact>
    Public Sub TheSheetHandsTheSongToTheView()
        Dim sheet = NewSheet(6, 4, "D")
        sheet.TextBox1.Text = "Title" & vbCrLf & "Second line"
        sheet.TextBox2.Text = "Lyricist"
        sheet.TextBox3.Text = "Composer"
        sheet.NumericUpDown1.Value = 96
        sheet.DataGridView1.Item(Col(1, 1), 4).Value = "D"
        sheet.DataGridView1.Item(Col(1, 1), 5).Value = "ら"
        ' Bar 6 beat 3 falls in the second system, because four bars go on a line; there it is bar
        ' 2 of that system, hence Col(2, 3) below.
        sheet.DataGridView1.Item(Col(6, 3), 6).Value = "/A"

        Dim view = HandOver(sheet)

        Assert.True(sheet.IsDisposed)
        Assert.Equal({"Title", "Second line"}, view.TextBox1.Lines)
        Assert.Equal("Lyricist", view.TextBox2.Text)
        Assert.Equal("Composer", view.TextBox3.Text)
        Assert.Equal("D", view.Label6.Text)
        Assert.Equal("96", view.Label5.Text)
        Dim systems = Grids(view)
        Assert.Equal(2, systems.Length)
        ' Four bars of 4 + 3 columns each, plus the lead-in column 0, give 29.
        Assert.Equal(29, systems(0).ColumnCount)
        Assert.Equal("1", systems(0).Item(2, 1).Value)
        Assert.Equal("D", systems(0).Item(2, 4).Value)
        Assert.Equal("ら", systems(0).Item(2, 5).Value)
        Assert.Equal("|", systems(0).Item(1, 4).Value)
        Assert.True(IsDBNull(systems(0).Item(3, 4).Value))
        ' The second system starts at bar 5 and ends with the song's closing marker.
        Assert.Equal("5", systems(1).Item(2, 1).Value)
        Assert.Equal("/A", systems(1).Item(Col(2, 3), 6).Value)
        Assert.Equal("|", systems(1).Item(systems(1).ColumnCount - 1, 2).Value)
    End Sub

    <Fact>
    Public Sub NoOriginalKeyPinsTheTransposition()
        Dim view = HandOver(NewSheet(2, 4, "指定なし"))

        Assert.Equal("指定なし", view.Label6.Text)
        ' Without an original key the view allows no transposition, so both of its limits are 0.
        Assert.Equal(0, view.NumericUpDown1.Maximum)
        Assert.Equal(0, view.NumericUpDown1.Minimum)
    End Sub

    <Fact>
    Public Sub TheRoundTripKeepsTheSong()
        Dim sheet = NewSheet(5, 2, "B♭")
        sheet.TextBox1.Text = "Round trip"
        sheet.CheckBox2.Checked = True
        sheet.DataGridView1.Item(Col(5, 4), 4).Value = "G"
        Dim view = HandOver(sheet)

        ' This closes the view and reopens コード入力シート, which finds BarMax set and shows the song
        ' from the globals instead of a new chart.
        view.ChordSheetCreation_EnToolStripMenuItem.PerformClick()

        Assert.True(view.IsDisposed)
        Dim again = Application.OpenForms.OfType(Of コード入力シート)().Single()
        Assert.Equal("Round trip", again.TextBox1.Text)
        Assert.Equal("B♭", again.ComboBox1.Text)
        Assert.Equal(5, again.NumericUpDown3.Value)
        Assert.Equal(2, again.NumericUpDown4.Value)
        Assert.True(again.CheckBox2.Checked)
        Assert.Equal("G", again.DataGridView1.Item(Col(5, 4), 4).Value)
        Assert.Equal("3", again.DataGridView1.Item(Col(5, 3), 2).Value)
        ' Five bars at two per line need three systems: 2, 2 and 1.
        Assert.Equal(3, Grids(HandOver(again)).Length)
    End Sub

End Class
