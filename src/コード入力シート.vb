''' <summary>
''' The program's main screen. The song's basic information and its chart are entered here; the
''' chart is laid out on DGV1 as 譜面確認と移調 reads Data1 (column 0 a lead-in, then per bar an
''' opening column, one column per beat, a closing column and a gap column), and モード hands the
''' whole song over through Module1's globals.
''' </summary>
Public Class コード入力シート

    Private Sub ChordSheetCreation_En_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DGV1 = DataGridView1
        ComboBox1.SelectedIndex = 0

        ' Opened again from the view: the globals still hold the song handed over, so it is shown
        ' as it was.
        If BarMax > 0 Then
            TextBox1.Text = Sname
            TextBox2.Text = Lwriter
            TextBox3.Text = Mcomposer
            If OKey <> "" Then ComboBox1.SelectedItem = OKey
            NumericUpDown1.Value = RTempo1
            CheckBox1.Checked = TD
            NumericUpDown2.Value = BarMaxBeat(1)
            NumericUpDown3.Value = BarMax
            NumericUpDown4.Value = BPL
            CheckBox2.Checked = FBLBK
            ShowChart()
        Else
            MakeChart()
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MakeChart()
    End Sub

    ''' <summary>
    ''' Lays out an empty chart of 小節数 bars of 拍子 beats in Data1: the bar number over the
    ''' first beat, the beat numbers in row 2, and the bar-line marker "|" in rows 1, 2, 4, 5 and 6
    ''' of each bar's opening column and of the song's last column.
    ''' </summary>
    Private Sub MakeChart()

        Dim col, j, l As Integer

        BarMax = NumericUpDown3.Value
        Array.Clear(Data1, 0, Data1.Length)

        ' col is the opening column of bar j.
        col = 1
        For j = 1 To BarMax
            BarMaxBeat(j) = NumericUpDown2.Value
            For Each l In {1, 2, 4, 5, 6}
                Data1(col, l) = "|"
            Next
            Data1(col + 1, 1) = CStr(j)
            For l = 1 To BarMaxBeat(j)
                Data1(col + l, 2) = CStr(l)
            Next
            col = col + BarMaxBeat(j) + 3
        Next j

        ' The song's last column is the last bar's gap column, which the view draws bold.
        For Each l In {1, 2, 4, 5, 6}
            Data1(col - 1, l) = "|"
        Next

        ShowChart()

    End Sub

    ''' <summary>
    ''' Shows Data1 on DGV1 for the bars that BarMax and BarMaxBeat give. Only the chord, lyric and
    ''' bass rows of the beat columns can be typed into.
    ''' </summary>
    Private Sub ShowChart()

        Dim col, j, l As Integer

        col = 0
        For j = 1 To BarMax
            col = col + BarMaxBeat(j) + 3
        Next j

        DGV1.Columns.Clear()
        DGV1.ColumnCount = col + 1
        DGV1.RowCount = 7

        For j = 0 To col
            DGV1.Columns(j).Width = 12
            DGV1.Columns(j).ReadOnly = True
            For l = 0 To 6
                DGV1.Item(j, l).Value = Data1(j, l)
            Next l
        Next j

        col = 1
        For j = 1 To BarMax
            For l = 1 To BarMaxBeat(j)
                DGV1.Columns(col + l).Width = 40
                DGV1.Columns(col + l).ReadOnly = False
            Next l
            col = col + BarMaxBeat(j) + 3
        Next j

        For l = 0 To 3
            DGV1.Rows(l).ReadOnly = True
        Next l
        DGV1.Rows(0).Visible = False
        DGV1.Rows(1).HeaderCell.Value = "小節"
        DGV1.Rows(2).HeaderCell.Value = "拍"
        DGV1.Rows(3).Height = 5
        DGV1.Rows(4).HeaderCell.Value = "コード"
        DGV1.Rows(5).HeaderCell.Value = "歌詞"
        DGV1.Rows(6).HeaderCell.Value = "ベース"

    End Sub

    Private Sub View_EnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles View_EnToolStripMenuItem.Click

        Dim j, l As Integer

        DGV1.EndEdit()
        ' An empty cell is handed over as Nothing, which reaches the view's tables as DBNull.
        For j = 0 To DGV1.ColumnCount - 1
            For l = 0 To 6
                Data1(j, l) = Convert.ToString(DGV1.Item(j, l).Value)
                If Data1(j, l) = "" Then Data1(j, l) = Nothing
            Next l
        Next j

        BPL = NumericUpDown4.Value
        Sname = TextBox1.Text
        Lwriter = TextBox2.Text
        Mcomposer = TextBox3.Text
        If ComboBox1.SelectedIndex > 0 Then
            OKey = ComboBox1.Text
            OKB = 0
        Else
            OKey = ""
            OKB = 1
        End If
        TD = CheckBox1.Checked
        RTempo1 = NumericUpDown1.Value
        FBLBK = CheckBox2.Checked
        ' Left layout unless one was already chosen in the view.
        If ALMT = 0 Then ALMT = 1

        譜面確認と移調.Show()
        Me.Close()

    End Sub

End Class
