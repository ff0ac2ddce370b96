''' <summary>
''' Shows a finished chord sheet as one read-only grid per system (one line of bars), lets the user
''' transpose its chords by up to eleven semitones with sharp or flat spelling, and prints or
''' previews the sheet. MakeSheet reads song fields such as Data1, BarMax, BPL and BarMaxBeat,
''' builds each grid and its green rule, then snapshots the chord row and slash-note row into DT4
''' and DT6. The transposition handlers always start from those snapshots and write their results
''' back into the grids, so repeated changes never compound. Printing reads the grids, not Data1, so
''' it shows whatever spelling and transposition are on screen. The loop counters and lookup indices
''' are form fields shared by every handler, and FLG1 keeps MakeSheet's own write to NumericUpDown2
''' out of INDT.
''' </summary>
Public Class 譜面確認と移調

    ''' <summary>
    ''' One grid per system, indexed from 1; the ReDim in MakeSheet gives slots 0 to 99.
    ''' </summary>
    Dim MyDataGridViews() As DataGridView
    ''' <summary>
    ''' Green 2-pixel rules, one per system, stored at the system number plus 4, so system 1's rule
    ''' is MyPanels(5).
    ''' </summary>
    Dim MyPanels() As Panel
    ''' <summary>
    ''' Per system and column, the text of grid row 4 (the chord) and row 6 (the slash note), taken
    ''' once at the end of each system's build in MakeSheet; "" marks an empty cell. Indices run
    ''' from 0 to 99 for systems and 0 to 59 for columns.
    ''' </summary>
    Dim DT4(99, 59), DT6(99, 59) As String

    ''' <summary>
    ''' LLN is the number of systems, LSBN the first bar of the system being built, LC its column
    ''' count, SumLC the Data1 column where it starts, Trow and Tcolumn the two indices of a table
    ''' lookup, and CPage and EndPage the print position. They are fields rather than locals, so
    ''' their values carry over from one handler to the next.
    ''' </summary>
    Dim i, j, k, l, m, LLN, LC, LSBN, SumLC, Trow, Tcolumn, CTPN, TBLL, PXLL, FLG1, CPage, EndPage, PEndLine, PStartLine As Integer
    ''' <summary>
    ''' LLC(i) is the last column index of system i (its columns run from 0 to LLC(i)); TLine(i) is
    ''' the printed width of system i, rebuilt on every page.
    ''' </summary>
    Dim LLC(499), Line(499), TLine(499) As Integer
    ''' <summary>
    ''' Twelve-by-twelve note tables. The first index is the distance in semitones (0 to 11) and the
    ''' second is the pitch index of the original note, with C as 0. Each cell holds the resulting
    ''' note name. The S tables spell with sharps and the F tables with flats; Plus raises and Minus
    ''' lowers.
    ''' </summary>
    Dim CT_PlusS(11, 11), CT_MinusS(11, 11), CT_PlusF(11, 11), CT_MinusF(11, 11) As String
    Dim NewLines(3), OrgCell, Tvalue As String
    ''' <summary>
    ''' cstyleb is a single style object. MakeSheet gives it a bold 9-point font and assigns it to
    ''' the end-of-piece column of the final system when there are several systems.
    ''' </summary>
    Dim cstyleb, cstyler As New DataGridViewCellStyle

    ''' <summary>
    ''' Builds the sheet first, then the alignment choice and the four note tables, and finally
    ''' clears FLG1 so that later edits in the indent box reach INDT.
    ''' </summary>
    Private Sub View_En_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Caps the form at 1024 by 768 pixels; the panel and grid positions set in MakeSheet
        ' assume a width of about 1000 pixels.
        Me.MaximumSize = New System.Drawing.Size(1024, 768)

        MakeSheet()

        Label8.ForeColor = ColorTranslator.FromOle(RGB(0, 176, 0))

        ' Any ALMT other than 2, including 0, leaves the left-aligned option selected here,
        ' whereas MakeSheet clears both buttons for values other than 1 and 2.
        RadioButton3.Checked = (ALMT <> 2)
        RadioButton4.Checked = (ALMT = 2)

        ' Row 0 of each table is the untransposed chromatic scale starting at C, which the loops
        ' below rotate.
        CT_PlusS(0, 0) = "C"
        CT_PlusS(0, 1) = "C♯"
        CT_PlusS(0, 2) = "D"
        CT_PlusS(0, 3) = "D♯"
        CT_PlusS(0, 4) = "E"
        CT_PlusS(0, 5) = "F"
        CT_PlusS(0, 6) = "F♯"
        CT_PlusS(0, 7) = "G"
        CT_PlusS(0, 8) = "G♯"
        CT_PlusS(0, 9) = "A"
        CT_PlusS(0, 10) = "A♯"
        CT_PlusS(0, 11) = "B"

        CT_PlusF(0, 0) = "C"
        CT_PlusF(0, 1) = "D♭"
        CT_PlusF(0, 2) = "D"
        CT_PlusF(0, 3) = "E♭"
        CT_PlusF(0, 4) = "E"
        CT_PlusF(0, 5) = "F"
        CT_PlusF(0, 6) = "G♭"
        CT_PlusF(0, 7) = "G"
        CT_PlusF(0, 8) = "A♭"
        CT_PlusF(0, 9) = "A"
        CT_PlusF(0, 10) = "B♭"
        CT_PlusF(0, 11) = "B"

        ' Each row of the Plus tables is the row above shifted one place left, so CT_PlusS(n, r)
        ' equals CT_PlusS(0, (r + n) Mod 12). Example: A (9) raised by 2 gives CT_PlusS(2, 9) =
        ' CT_PlusS(0, 11) = "B".
        For i = 1 To 11
            For j = 0 To 11
                If j < 11 Then
                    CT_PlusS(i, j) = CT_PlusS(i - 1, j + 1)
                    CT_PlusF(i, j) = CT_PlusF(i - 1, j + 1)
                ElseIf j = 11 Then
                    ' The last column wraps to the first entry of the row above, which closes the
                    ' twelve-note circle.
                    CT_PlusS(i, j) = CT_PlusS(i - 1, 0)
                    CT_PlusF(i, j) = CT_PlusF(i - 1, 0)
                End If
            Next
        Next

        ' The Minus tables start from the same two spellings; only the direction of the rotation
        ' below differs.
        CT_MinusS(0, 0) = "C"
        CT_MinusS(0, 1) = "C♯"
        CT_MinusS(0, 2) = "D"
        CT_MinusS(0, 3) = "D♯"
        CT_MinusS(0, 4) = "E"
        CT_MinusS(0, 5) = "F"
        CT_MinusS(0, 6) = "F♯"
        CT_MinusS(0, 7) = "G"
        CT_MinusS(0, 8) = "G♯"
        CT_MinusS(0, 9) = "A"
        CT_MinusS(0, 10) = "A♯"
        CT_MinusS(0, 11) = "B"

        CT_MinusF(0, 0) = "C"
        CT_MinusF(0, 1) = "D♭"
        CT_MinusF(0, 2) = "D"
        CT_MinusF(0, 3) = "E♭"
        CT_MinusF(0, 4) = "E"
        CT_MinusF(0, 5) = "F"
        CT_MinusF(0, 6) = "G♭"
        CT_MinusF(0, 7) = "G"
        CT_MinusF(0, 8) = "A♭"
        CT_MinusF(0, 9) = "A"
        CT_MinusF(0, 10) = "B♭"
        CT_MinusF(0, 11) = "B"

        ' Each row of the Minus tables is the row above shifted one place right, so CT_MinusF(n,
        ' r) equals CT_MinusF(0, (r - n + 12) Mod 12). Example: C (0) lowered by 3 gives
        ' CT_MinusF(3, 0) = CT_MinusF(0, 9) = "A".
        For i = 1 To 11
            For j = 0 To 11
                If j = 0 Then
                    ' Column 0 wraps to column 11 of the row above, the mirror of the wrap in the
                    ' Plus tables.
                    CT_MinusS(i, j) = CT_MinusS(i - 1, 11)
                    CT_MinusF(i, j) = CT_MinusF(i - 1, 11)
                ElseIf j > 0 Then
                    CT_MinusS(i, j) = CT_MinusS(i - 1, j - 1)
                    CT_MinusF(i, j) = CT_MinusF(i - 1, j - 1)
                End If
            Next
        Next

        ' Puts the keyboard on the transposition box, so the arrow keys change the distance
        ' straight away.
        NumericUpDown1.Focus()

        ' From this point a change in NumericUpDown2 is stored in INDT.
        FLG1 = 0

    End Sub

    ''' <summary>
    ''' Returns focus to the transposition box every time the form is activated, not only on the
    ''' first load.
    ''' </summary>
    Private Sub View_En_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        NumericUpDown1.Focus()
    End Sub

    ''' <summary>
    ''' Builds the header labels, then one data-bound grid and one rule per system, sizes every
    ''' column by its role, and positions each pair 100 pixels below the previous one. It is called
    ''' from Load and from Button1. Each call adds a new set of controls to Panel1, so Button1
    ''' removes the old set first.
    ''' </summary>
    Private Sub MakeSheet()

        ' Must be set before NumericUpDown2.Value is assigned below, so that its ValueChanged
        ' handler does not copy the value back into INDT. Nothing here clears it again; only the
        ' Load handler resets it to 0.
        FLG1 = 1

        TextBox1.Text = Sname
        NewLines = TextBox1.Lines
        TextBox2.Text = Lwriter
        TextBox3.Text = Mcomposer
        ' An empty LTPK is shown as なし. The NumericUpDown1 handler copies this label back into
        ' LTPK, so "" becomes なし after the first transposition change.
        If LTPK <> "" Then
            Label11.Text = LTPK
        Else
            Label11.Text = "なし"
        End If

        ' ALMT 1 means left alignment with an indent of INDT pixels, and 2 means centred. Any
        ' other value selects neither button, and later no grid position is set either.
        If ALMT = 1 Then
            RadioButton3.Checked = True
            NumericUpDown2.Value = INDT
        ElseIf ALMT = 2 Then
            RadioButton4.Checked = True
        Else
            RadioButton3.Checked = False
            RadioButton4.Checked = False
        End If

        ' The tempo is shown only when TD is set; an RTempo1 of 0 is displayed as 指定なし.
        If TD = True Then
            Label7.Visible = True
            Label5.Visible = True
            If RTempo1 <> 0 Then
                Label5.Text = RTempo1
            Else
                Label5.Text = "指定なし"
            End If
        Else
            Label7.Visible = False
            Label5.Visible = False
        End If

        ' Every rebuild starts over in sharp spelling.
        RadioButton1.Checked = True
        RadioButton2.Checked = False

        ' Label6 holds the original key and is the starting point of every key lookup, while
        ' Label8 shows the transposed key.
        If OKey <> "" Then
            Label6.Text = OKey
            Label8.Text = OKey
        Else
            Label6.Text = "指定なし"
            Label8.Text = ""
        End If

        ' Resets the distance to 0. Setting the value raises ValueChanged only when the box held a
        ' different value.
        NumericUpDown1.Minimum = -11
        NumericUpDown1.Maximum = +11
        NumericUpDown1.Value = 0

        Panel1.Location = New Point(15, 222)
        Panel1.Width = 980
        Panel1.Height = 500

        ' With OKB 1 the range collapses to 0 to 0, so the sheet cannot be transposed.
        If OKB = 1 Then
            NumericUpDown1.Minimum = 0
            NumericUpDown1.Maximum = 0
        End If

        ' Drops the references to any previous build's grids; Button1 has already taken them out
        ' of Panel1.
        ReDim MyDataGridViews(99)
        ReDim MyPanels(99)

        ' LLN is BarMax divided by BPL, rounded up. Example: 10 bars at 4 per system gives 10 Mod
        ' 4 = 2, so 10 \ 4 + 1 = 3 systems. When BarMax is below BPL the remainder branch gives 0
        ' + 1 = 1.
        If BarMax <> BPL Then
            If BarMax Mod BPL = 0 Then
                LLN = BarMax \ BPL
            Else
                LLN = BarMax \ BPL + 1
            End If
        Else
            LLN = 1
        End If

        ' LLC(0) = 0 makes system 1 start at Data1 column 0 when SumLC adds the previous system's
        ' LLC.
        SumLC = 0
        LLC(0) = 0

        ' DoubleBuffered is a protected property of DataGridView, so it is reached through
        ' reflection with NonPublic and set on each new grid to reduce flicker when the grids
        ' repaint.
        Dim ty As Type = GetType(DataGridView)
        Dim pi As System.Reflection.PropertyInfo = ty.GetProperty("DoubleBuffered", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)

        For i = 1 To LLN

            ' Bars are numbered from 1. Example: BPL 4 and system 3 give a first bar of 9.
            LSBN = (i - 1) * BPL + 1
            LC = 0

            ' Each bar takes its beat count plus 3 columns: a 2-pixel column before it, one
            ' 35-pixel column per beat, then a 2-pixel and a 5-pixel column after it. Example: 4
            ' bars of 4 beats give LC = 4 × 7 = 28.
            If i = 1 And LLN = 1 Then       ' １システムのみの場合       

                For j = LSBN To LSBN + BarMax - 1

                    LC = LC + BarMaxBeat(j) + 3

                Next j

            ElseIf i >= 1 And i < LLN Then  ' 中間のシステム

                For j = LSBN To LSBN + BPL - 1

                    LC = LC + BarMaxBeat(j) + 3

                Next j

            ElseIf BarMax Mod BPL = 0 Then  ' 最終システムで、すべての小節がある場合

                For j = LSBN To LSBN + BPL - 1

                    LC = LC + BarMaxBeat(j) + 3

                Next j

            Else                               ' 最終システムで、小節数がboutmaxに満たない場合

                ' The final, partial system holds BarMax Mod BPL bars. Example: 10 bars with BPL 4
                ' leave bars 9 and 10 for system 3.
                For j = LSBN To LSBN + BarMax Mod BPL - 1

                    LC = LC + BarMaxBeat(j) + 3

                Next j

            End If

            ' Because column 0 is the leading 5-pixel column, LLC(i) is both the number of bar
            ' columns and the last column index.
            LLC(i) = LC
            ' Adds the previous system's LLC, so system i starts at the Data1 column where system
            ' i - 1 ends, and that boundary column is read by both systems. Example: with LLC(1) =
            ' 28, system 1 reads columns 0 to 28 and system 2 starts at column 28.
            SumLC = SumLC + LLC(i - 1)

            ' Layout is suspended while the grid is created, added and filled, and resumed once
            ' its columns are styled.
            Me.SuspendLayout()
            MyDataGridViews(i) = New DataGridView
            MyPanels(i + 4) = New Panel

            pi.SetValue(MyDataGridViews(i), True, Nothing)
            ' Kept at 5 pixels while it is filled, and set to its full 96 only at the end of this
            ' pass.
            MyDataGridViews(i).Height = 5
            MyDataGridViews(i).BorderStyle = BorderStyle.None
            Panel1.Controls.Add(MyDataGridViews(i))
            MyDataGridViews(i).ReadOnly = True
            MyDataGridViews(i).RowHeadersVisible = False
            MyDataGridViews(i).ColumnHeadersVisible = False
            MyDataGridViews(i).AllowUserToAddRows = False

            ' One string column per grid column, from 0 to LLC(i), and seven rows. An empty column
            ' name lets the DataTable give each column its own default name.
            Dim dt As New DataTable
            Dim row As DataRow

            For k = 0 To LLC(i)
                dt.Columns.Add("", GetType(System.String))
            Next

            ' Data1 rows 0 to 6 become grid rows 0 to 6. As the print code uses them, row 1 is the
            ' bar number, 2 the beat, 4 the chord, 5 the lyric and 6 the slash note; row 3 is a
            ' thin coloured strip.
            For l = 0 To 6
                row = dt.NewRow
                ' For system 1 SumLC is 0, so both branches copy the same range. The Else branch
                ' shifts Data1 column k to grid column k - SumLC.
                If i = 1 Then
                    For k = 0 To LLC(i)      ' i個目のビューのデータをi個目のテーブルにする。
                        row(k) = Data1(k, l)
                    Next
                Else
                    For k = SumLC To SumLC + LLC(i) ' i個目のビューのデータをi個目のテーブルにする。
                        row(k - SumLC) = Data1(k, l)
                    Next
                End If

                dt.Rows.Add(row)
            Next
            ' Binding the table creates the grid columns that the width loops below index.
            MyDataGridViews(i).DataSource = dt

            ' Mono throws where .NET clamps a Width below MinimumWidth (5), so the minimum is
            ' lowered to let the 2-wide columns below keep their width.
            For k = 0 To LLC(i)
                ' This loop must come before the width settings below, which go down to 2 pixels.
                MyDataGridViews(i).Columns(k).MinimumWidth = 2
            Next

            If LLN = 1 Then ' １システムのみの場合

                ' Column 0 is the 5-pixel lead column, and k then walks through the bars. Example:
                ' a 4-beat first bar sets column 1 to 2 pixels, columns 2 to 5 to 35, column 6 to
                ' 2 and column 7 to 5, leaving k at 8.
                MyDataGridViews(i).Columns(0).Width = 5

                k = 1

                For j = 1 To BarMax

                    MyDataGridViews(i).Columns(k).Width = 2
                    k = k + 1

                    For l = 1 To BarMaxBeat(j)

                        ' A width of exactly 35 is how the print code recognises a beat column, so
                        ' every non-beat column must keep a different width.
                        MyDataGridViews(i).Columns(k).Width = 35
                        ' Row 1 text is left-aligned in a bar's first beat, right-aligned in its
                        ' last and centred in between. A one-beat bar takes the first branch and
                        ' is left-aligned.
                        If l = 1 Then
                            MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ElseIf l = BarMaxBeat(j) Then
                            MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        Else
                            MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                        MyDataGridViews(i).Item(k, 2).Style.Font = New Font("MS UI Gothic", 7)
                        MyDataGridViews(i).Item(k, 4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopCenter
                        MyDataGridViews(i).Item(k, 6).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                        k += 1

                    Next l

                    MyDataGridViews(i).Columns(k).Width = 2
                    k += 1
                    MyDataGridViews(i).Columns(k).Width = 5

                    ' The closing column of the piece's last bar widens to 7 pixels and takes bold
                    ' text, marking the end of the sheet; its row 5 cell is bold 7-point and
                    ' aligned top-left.
                    If j = BarMax Then

                        MyDataGridViews(i).Columns(k).Width = 7
                        MyDataGridViews(i).Rows(5).DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7)

                        cstyleb.Font = New Font("MS UI Gothic", 9, FontStyle.Bold)
                        MyDataGridViews(i).Columns(k).DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 9, FontStyle.Bold)
                        MyDataGridViews(i).Item(k, 5).Style.Font = New System.Drawing.Font("MS UI Gothic", 7, FontStyle.Bold)
                        MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopLeft

                    End If

                    k += 1

                Next j

            ElseIf i >= 1 And i < LLN Then

                ' A middle system always holds BPL bars. Its closing column stays 5 pixels wide,
                ' and only row 5 switches to the 7-point font.
                MyDataGridViews(i).Columns(0).Width = 5

                k = 1

                For j = 1 To BPL

                    MyDataGridViews(i).Columns(k).Width = 2
                    k = k + 1

                    ' BPL * (i - 1) + j is the bar number of the j-th bar in system i, counted
                    ' across the whole piece.
                    For l = 1 To BarMaxBeat(BPL * (i - 1) + j)

                        MyDataGridViews(i).Columns(k).Width = 35
                        If l = 1 Then
                            MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        ElseIf l = BarMaxBeat(BPL * (i - 1) + j) Then
                            MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        Else
                            MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                        End If
                        MyDataGridViews(i).Item(k, 2).Style.Font = New Font("MS UI Gothic", 7)
                        MyDataGridViews(i).Item(k, 4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                        MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopCenter
                        MyDataGridViews(i).Item(k, 6).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                        k += 1
                    Next l

                    MyDataGridViews(i).Columns(k).Width = 2
                    k += 1
                    MyDataGridViews(i).Columns(k).Width = 5

                    If j = BPL Then
                        MyDataGridViews(i).Rows(5).DefaultCellStyle.Font = New System.Drawing.Font("MS UI Gothic", 7)
                    End If

                    k += 1

                Next j

            ElseIf i = LLN Then

                ' This is the final system when there are several; it marks the end column the
                ' same way whether it is full or partial.
                MyDataGridViews(i).Columns(0).Width = 5

                k = 1

                ' The system is full when BarMax is a multiple of BPL; otherwise only the
                ' remaining bars are laid out.
                If BarMax Mod BPL = 0 Then

                    For j = 1 To BPL

                        MyDataGridViews(i).Columns(k).Width = 2
                        k = k + 1


                        For l = 1 To BarMaxBeat(BPL * (i - 1) + j)

                            MyDataGridViews(i).Columns(k).Width = 35
                            If l = 1 Then
                                MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                            ElseIf l = BarMaxBeat(BPL * (i - 1) + j) Then
                                MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            Else
                                MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            End If
                            MyDataGridViews(i).Item(k, 2).Style.Font = New Font("MS UI Gothic", 7)
                            MyDataGridViews(i).Item(k, 4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                            MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopCenter
                            MyDataGridViews(i).Item(k, 6).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                            k += 1
                        Next l

                        MyDataGridViews(i).Columns(k).Width = 2
                        k += 1
                        MyDataGridViews(i).Columns(k).Width = 5

                        If j = BPL Then

                            MyDataGridViews(i).Columns(k).Width = 7
                            MyDataGridViews(i).Rows(5).DefaultCellStyle.Font = New Font("MS UI Gothic", 7)
                            cstyleb.Font = New Font("MS UI Gothic", 9, FontStyle.Bold)
                            ' Assigns the shared cstyleb object itself as the column's default
                            ' style, not a new font as in the single-system case.
                            MyDataGridViews(i).Columns(k).DefaultCellStyle = cstyleb
                            MyDataGridViews(i).Item(k, 5).Style.Font = New Font("MS UI Gothic", 7, FontStyle.Bold)
                            MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopLeft

                        End If

                        k += 1

                    Next j

                Else

                    For j = 1 To BarMax Mod BPL

                        MyDataGridViews(i).Columns(k).Width = 2
                        k = k + 1

                        For l = 1 To BarMaxBeat(BPL * (i - 1) + j)

                            MyDataGridViews(i).Columns(k).Width = 35
                            If l = 1 Then
                                MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                            ElseIf l = BarMaxBeat(BPL * (i - 1) + j) Then
                                MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleRight
                            Else
                                MyDataGridViews(i).Item(k, 1).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                            End If
                            MyDataGridViews(i).Item(k, 2).Style.Font = New Font("MS UI Gothic", 7)
                            MyDataGridViews(i).Item(k, 4).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                            MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopCenter
                            MyDataGridViews(i).Item(k, 6).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                            k += 1
                        Next l

                        MyDataGridViews(i).Columns(k).Width = 2
                        k += 1
                        MyDataGridViews(i).Columns(k).Width = 5

                        If j = BarMax Mod BPL Then
                            MyDataGridViews(i).Columns(k).Width = 7
                            MyDataGridViews(i).Rows(5).DefaultCellStyle.Font = New Font("MS UI Gothic", 7)
                            cstyleb.Font = New Font("MS UI Gothic", 9, FontStyle.Bold)
                            MyDataGridViews(i).Columns(k).DefaultCellStyle = cstyleb
                            MyDataGridViews(i).Item(k, 5).Style.Font = New Font("MS UI Gothic", 7, FontStyle.Bold)
                            MyDataGridViews(i).Item(k, 5).Style.Alignment = DataGridViewContentAlignment.TopLeft

                        End If

                        k += 1

                    Next j

                End If

            End If

            ' Resumes layout without forcing a layout pass; the sizes and locations below are set
            ' after this point.
            Me.ResumeLayout(False)

            ' One pale green is used for the background, the cells, row 0's text and the grid
            ' lines, so row 0's contents and the grid lines blend into the background.
            MyDataGridViews(i).BackgroundColor = ColorTranslator.FromOle(RGB(240, 255, 240))
            MyDataGridViews(i).DefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(240, 255, 240))
            MyDataGridViews(i).Rows(0).DefaultCellStyle.ForeColor = ColorTranslator.FromOle(RGB(240, 255, 240))
            MyDataGridViews(i).GridColor = ColorTranslator.FromOle(RGB(240, 255, 240))

            ' Row 0 collapses to 0 pixels, and row 3 becomes a 2-pixel strip, filled with a
            ' stronger green just below.
            MyDataGridViews(i).Rows(0).Height = 0
            MyDataGridViews(i).Rows(1).Height = 16
            MyDataGridViews(i).Rows(2).Height = 18
            MyDataGridViews(i).Rows(3).Height = 2
            MyDataGridViews(i).Rows(4).Height = 16
            MyDataGridViews(i).Rows(5).Height = 14
            MyDataGridViews(i).Rows(6).Height = 22

            MyDataGridViews(i).Rows(3).DefaultCellStyle.BackColor = ColorTranslator.FromOle(RGB(184, 255, 184))

            PXLL = 0

            ' After the bar loop k is LLC(i) + 1, so this sums the widths of every column.
            ' Example: a single 4-beat bar ending the piece gives 5 + 2 + 4 × 35 + 2 + 7 = 156.
            For m = 0 To k - 1
                PXLL = PXLL + MyDataGridViews(i).Columns(m).Width
            Next

            ' The grid and its rule are both 3 pixels wider than the summed column widths.
            MyDataGridViews(i).Width = PXLL + 3

            Panel1.Controls.Add(MyPanels(i + 4))
            MyPanels(i + 4).BackColor = ColorTranslator.FromOle(RGB(0, 192, 0))

            MyPanels(i + 4).Width = PXLL + 3
            MyPanels(i + 4).Height = 2
            ' The rule is brought in front of the grid that it overlaps.
            MyPanels(i + 4).BringToFront()


            ' Each system sits 100 pixels below the previous one, and its rule 38 pixels below the
            ' top of its grid. Left alignment starts at x = 10 + INDT.
            If ALMT = 1 Then

                MyDataGridViews(i).Location = New Point(10 + INDT, 5 + 100 * (i - 1))
                MyPanels(i + 4).Location = New Point(10 + INDT, 43 + 100 * (i - 1))

            ElseIf ALMT = 2 Then

                ' Centres within 970 pixels. Example: PXLL 500 gives (970 - 503) / 2 = 233.5,
                ' which is converted to Integer when it is passed to Point.
                MyDataGridViews(i).Location = New Point((970 - PXLL - 3) / 2, 5 + 100 * (i - 1))
                MyPanels(i + 4).Location = New Point((970 - PXLL - 3) / 2, 43 + 100 * (i - 1))

            End If

            MyDataGridViews(i).Visible = True

            MyDataGridViews(i).CurrentCell = Nothing '文字選択状態を外す
            MyDataGridViews(i).AllowUserToResizeColumns = False
            MyDataGridViews(i).AllowUserToResizeRows = False

            ' The selection colours match the normal ones, so a selected cell looks the same as
            ' any other.
            MyDataGridViews(i).DefaultCellStyle.SelectionBackColor = ColorTranslator.FromOle(RGB(240, 255, 240))
            MyDataGridViews(i).DefaultCellStyle.SelectionForeColor = ColorTranslator.FromOle(RGB(0, 0, 0))

            ' When FBLBK is False, a system whose first beat column has nothing in rows 4 to 6
            ' takes the last real chord of the previous system.
            If FBLBK = False Then

                If i >= 2 Then
                    ' Column 2 is the first beat column, after the 5-pixel lead column and the
                    ' 2-pixel bar column.
                    If IsDBNull(MyDataGridViews(i).Item(2, 4).Value) = True And IsDBNull(MyDataGridViews(i).Item(2, 5).Value) = True And IsDBNull(MyDataGridViews(i).Item(2, 6).Value) = True Then
                        ' Walks the previous grid from its last column back to column 1. It stops
                        ' at the first column with something in rows 4 to 6 whose chord is a real
                        ' chord: neither empty nor the bar-line marker "|".
                        For j = 0 To LLC(i - 1) - 1
                            If IsDBNull(MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 4).Value) = False Or IsDBNull(MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 5).Value) = False Or IsDBNull(MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 6).Value) = False Then
                                If IsDBNull(MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 4).Value) = False AndAlso MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 4).Value <> "|" Then
                                    ' The copy goes into the grid, not Data1, and happens before
                                    ' the DT4 and DT6 snapshot below, so a carried chord is
                                    ' transposed like any other. Because the previous grid may
                                    ' itself hold a carried chord, a chord can pass down through
                                    ' several systems.
                                    MyDataGridViews(i).Item(2, 4).Value = MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 4).Value
                                    MyDataGridViews(i).Item(2, 5).Value = MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 5).Value
                                    MyDataGridViews(i).Item(2, 6).Value = MyDataGridViews(i - 1).Item(LLC(i - 1) - j, 6).Value
                                    Exit For
                                End If
                            End If
                        Next j
                    End If
                End If

            End If

            For j = 0 To LLC(i)
                ' DBNull.ToString gives "", which the transposition loops skip. Since the handlers
                ' read these arrays rather than the grid, each change is recomputed from the
                ' original chord.
                DT4(i, j) = MyDataGridViews(i).Item(j, 4).Value.ToString
                DT6(i, j) = MyDataGridViews(i).Item(j, 6).Value.ToString
            Next j

            MyDataGridViews(i).ShowCellToolTips = False

            ' The final height leaves room for the visible rows, which add up to 16 + 18 + 2 + 16
            ' + 14 + 22 = 88 pixels.
            MyDataGridViews(i).Height = 96

        Next i

    End Sub

    ''' <summary>
    ''' Recomputes the transposed key and every chord and slash note from the original key and the
    ''' snapshots. It uses the distance in NumericUpDown1 and the spelling chosen by RadioButton1.
    ''' The two radio-button handlers repeat this work with a fixed spelling.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged

        ' Red means transposed up, blue down, and green unchanged.
        If NumericUpDown1.Value > 0 Then
            Label8.ForeColor = ColorTranslator.FromOle(RGB(255, 0, 0))
        ElseIf NumericUpDown1.Value < 0 Then
            Label8.ForeColor = ColorTranslator.FromOle(RGB(0, 0, 255))
        Else
            Label8.ForeColor = ColorTranslator.FromOle(RGB(0, 192, 0))
        End If

        ' Trow becomes the pitch index of the original key. A label that matches none of the
        ' twelve names, such as 指定なし, leaves Trow at its last value.
        If Label6.Text = "C" Then
            Trow = 0
        ElseIf Label6.Text = "C♯" Or Label6.Text = "D♭" Then
            Trow = 1
        ElseIf Label6.Text = "D" Then
            Trow = 2
        ElseIf Label6.Text = "D♯" Or Label6.Text = "E♭" Then
            Trow = 3
        ElseIf Label6.Text = "E" Then
            Trow = 4
        ElseIf Label6.Text = "F" Then
            Trow = 5
        ElseIf Label6.Text = "F♯" Or Label6.Text = "G♭" Then
            Trow = 6
        ElseIf Label6.Text = "G" Then
            Trow = 7
        ElseIf Label6.Text = "G♯" Or Label6.Text = "A♭" Then
            Trow = 8
        ElseIf Label6.Text = "A" Then
            Trow = 9
        ElseIf Label6.Text = "A♯" Or Label6.Text = "B♭" Then
            Trow = 10
        ElseIf Label6.Text = "B" Then
            Trow = 11
        End If

        ' Tcolumn is the distance, and its sign chooses between the Plus and Minus tables.
        ' Example: -5 from E (4) gives CT_MinusS(5, 4) = CT_MinusS(0, 11) = "B".
        If NumericUpDown1.Value >= 0 Then
            Tcolumn = NumericUpDown1.Value
        Else
            Tcolumn = NumericUpDown1.Value * -1
        End If

        If NumericUpDown1.Value >= 0 Then
            If RadioButton1.Checked = True Then
                Label8.Text = CT_PlusS(Tcolumn, Trow)
            Else
                Label8.Text = CT_PlusF(Tcolumn, Trow)
            End If

        Else
            If RadioButton1.Checked = True Then
                Label8.Text = CT_MinusS(Tcolumn, Trow)
            Else
                Label8.Text = CT_MinusF(Tcolumn, Trow)
            End If
        End If

        ' Stores the displayed key name back in LTPK, so なし replaces an empty LTPK.
        LTPK = Label11.Text

        ' Visits columns 1 to LLC(i) of every system; column 0 is never transposed.
        For i = 1 To LLN    ' LLN はシステム数


            For j = 1 To LLC(i)

                ' Only the exact note names are recognised, and "|" is left as it is. Any other
                ' text keeps the Trow from the previous match, which may be the key lookup above,
                ' and is replaced by that note transposed.
                If DT4(i, j) <> "" Then
                    OrgCell = DT4(i, j)

                    If OrgCell <> "|" Then
                        If OrgCell = "C" Then
                            Trow = 0
                        ElseIf OrgCell = "C♯" Or OrgCell = "D♭" Then
                            Trow = 1
                        ElseIf OrgCell = "D" Then
                            Trow = 2
                        ElseIf OrgCell = "D♯" Or OrgCell = "E♭" Then
                            Trow = 3
                        ElseIf OrgCell = "E" Then
                            Trow = 4
                        ElseIf OrgCell = "F" Then
                            Trow = 5
                        ElseIf OrgCell = "F♯" Or OrgCell = "G♭" Then
                            Trow = 6
                        ElseIf OrgCell = "G" Then
                            Trow = 7
                        ElseIf OrgCell = "G♯" Or OrgCell = "A♭" Then
                            Trow = 8
                        ElseIf OrgCell = "A" Then
                            Trow = 9
                        ElseIf OrgCell = "A♯" Or OrgCell = "B♭" Then
                            Trow = 10
                        ElseIf OrgCell = "B" Then
                            Trow = 11
                        End If

                        If NumericUpDown1.Value >= 0 Then
                            If RadioButton1.Checked = True Then
                                MyDataGridViews(i).Item(j, 4).Value = CT_PlusS(Tcolumn, Trow)
                            Else
                                MyDataGridViews(i).Item(j, 4).Value = CT_PlusF(Tcolumn, Trow)
                            End If
                        Else
                            If RadioButton1.Checked = True Then
                                MyDataGridViews(i).Item(j, 4).Value = CT_MinusS(Tcolumn, Trow)
                            Else
                                MyDataGridViews(i).Item(j, 4).Value = CT_MinusF(Tcolumn, Trow)
                            End If
                        End If
                    End If
                End If

                ' Row 6 holds slash notes such as "/E♭". The lookup uses the whole text, and "/"
                ' is put back in front of the result. Example: "/G" raised by 3 in flats gives "/"
                ' & CT_PlusF(3, 7) = "/B♭".
                If DT6(i, j) <> "" Then

                    OrgCell = DT6(i, j)

                    If OrgCell <> "|" Then
                        If OrgCell = "/C" Then
                            Trow = 0
                        ElseIf OrgCell = "/C♯" Or OrgCell = "/D♭" Then
                            Trow = 1
                        ElseIf OrgCell = "/D" Then
                            Trow = 2
                        ElseIf OrgCell = "/D♯" Or OrgCell = "/E♭" Then
                            Trow = 3
                        ElseIf OrgCell = "/E" Then
                            Trow = 4
                        ElseIf OrgCell = "/F" Then
                            Trow = 5
                        ElseIf OrgCell = "/F♯" Or OrgCell = "/G♭" Then
                            Trow = 6
                        ElseIf OrgCell = "/G" Then
                            Trow = 7
                        ElseIf OrgCell = "/G♯" Or OrgCell = "/A♭" Then
                            Trow = 8
                        ElseIf OrgCell = "/A" Then
                            Trow = 9
                        ElseIf OrgCell = "/A♯" Or OrgCell = "/B♭" Then
                            Trow = 10
                        ElseIf OrgCell = "/B" Then
                            Trow = 11
                        End If

                        If NumericUpDown1.Value >= 0 Then
                            If RadioButton1.Checked = True Then
                                MyDataGridViews(i).Item(j, 6).Value = "/" & CT_PlusS(Tcolumn, Trow)
                            Else
                                MyDataGridViews(i).Item(j, 6).Value = "/" & CT_PlusF(Tcolumn, Trow)
                            End If
                        Else
                            If RadioButton1.Checked = True Then
                                MyDataGridViews(i).Item(j, 6).Value = "/" & CT_MinusS(Tcolumn, Trow)
                            Else
                                MyDataGridViews(i).Item(j, 6).Value = "/" & CT_MinusF(Tcolumn, Trow)
                            End If
                        End If
                    End If

                    ' Clears the current cell after each row 6 write, so no cell appears selected.
                    MyDataGridViews(i).CurrentCell = Nothing '文字選択状態を外す

                End If

            Next j

        Next i

    End Sub

    ''' <summary>
    ''' Opens the chord input form and closes this one. OKB goes back to 0, so a later MakeSheet no
    ''' longer pins the transposition range at 0.
    ''' </summary>
    Private Sub ChordSheetCreation_EnToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChordSheetCreation_EnToolStripMenuItem.Click
        コード入力シート.Show()
        Me.Close()
        OKB = 0
    End Sub

    ''' <summary>
    ''' Switches to sharp spelling at the current distance. The key label and row 6 use the sharp
    ''' tables directly, while row 4 still checks RadioButton1, which is already checked when Click
    ''' is raised.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        If Label6.Text = "C" Then
            Trow = 0
        ElseIf Label6.Text = "C♯" Or Label6.Text = "D♭" Then
            Trow = 1
        ElseIf Label6.Text = "D" Then
            Trow = 2
        ElseIf Label6.Text = "D♯" Or Label6.Text = "E♭" Then
            Trow = 3
        ElseIf Label6.Text = "E" Then
            Trow = 4
        ElseIf Label6.Text = "F" Then
            Trow = 5
        ElseIf Label6.Text = "F♯" Or Label6.Text = "G♭" Then
            Trow = 6
        ElseIf Label6.Text = "G" Then
            Trow = 7
        ElseIf Label6.Text = "G♯" Or Label6.Text = "A♭" Then
            Trow = 8
        ElseIf Label6.Text = "A" Then
            Trow = 9
        ElseIf Label6.Text = "A♯" Or Label6.Text = "B♭" Then
            Trow = 10
        ElseIf Label6.Text = "B" Then
            Trow = 11
        End If

        If NumericUpDown1.Value >= 0 Then
            Tcolumn = NumericUpDown1.Value
        Else
            Tcolumn = NumericUpDown1.Value * -1
        End If

        ' Example: distance 1 from C shows "C♯" here, where the flat handler shows "D♭".
        If NumericUpDown1.Value >= 0 Then
            Label8.Text = CT_PlusS(Tcolumn, Trow)
        Else
            Label8.Text = CT_MinusS(Tcolumn, Trow)

        End If

        ' This loop repeats the ValueChanged loop, with the sharp tables chosen for row 6.
        For i = 1 To LLN

            For j = 1 To LLC(i)

                If DT4(i, j) <> "" Then
                    OrgCell = DT4(i, j)

                    If OrgCell <> "|" Then
                        If OrgCell = "C" Then
                            Trow = 0
                        ElseIf OrgCell = "C♯" Or OrgCell = "D♭" Then
                            Trow = 1
                        ElseIf OrgCell = "D" Then
                            Trow = 2
                        ElseIf OrgCell = "D♯" Or OrgCell = "E♭" Then
                            Trow = 3
                        ElseIf OrgCell = "E" Then
                            Trow = 4
                        ElseIf OrgCell = "F" Then
                            Trow = 5
                        ElseIf OrgCell = "F♯" Or OrgCell = "G♭" Then
                            Trow = 6
                        ElseIf OrgCell = "G" Then
                            Trow = 7
                        ElseIf OrgCell = "G♯" Or OrgCell = "A♭" Then
                            Trow = 8
                        ElseIf OrgCell = "A" Then
                            Trow = 9
                        ElseIf OrgCell = "A♯" Or OrgCell = "B♭" Then
                            Trow = 10
                        ElseIf OrgCell = "B" Then
                            Trow = 11
                        End If

                        If NumericUpDown1.Value >= 0 Then
                            If RadioButton1.Checked = True Then
                                MyDataGridViews(i).Item(j, 4).Value = CT_PlusS(Tcolumn, Trow)
                            Else
                                MyDataGridViews(i).Item(j, 4).Value = CT_PlusF(Tcolumn, Trow)
                            End If
                        Else
                            If RadioButton1.Checked = True Then
                                MyDataGridViews(i).Item(j, 4).Value = CT_MinusS(Tcolumn, Trow)
                            Else
                                MyDataGridViews(i).Item(j, 4).Value = CT_MinusF(Tcolumn, Trow)
                            End If
                        End If
                    End If
                End If

                If DT6(i, j) <> "" Then

                    OrgCell = DT6(i, j)

                    If OrgCell <> "|" Then
                        If OrgCell = "/C" Then
                            Trow = 0
                        ElseIf OrgCell = "/C♯" Or OrgCell = "/D♭" Then
                            Trow = 1
                        ElseIf OrgCell = "/D" Then
                            Trow = 2
                        ElseIf OrgCell = "/D♯" Or OrgCell = "/E♭" Then
                            Trow = 3
                        ElseIf OrgCell = "/E" Then
                            Trow = 4
                        ElseIf OrgCell = "/F" Then
                            Trow = 5
                        ElseIf OrgCell = "/F♯" Or OrgCell = "/G♭" Then
                            Trow = 6
                        ElseIf OrgCell = "/G" Then
                            Trow = 7
                        ElseIf OrgCell = "/G♯" Or OrgCell = "/A♭" Then
                            Trow = 8
                        ElseIf OrgCell = "/A" Then
                            Trow = 9
                        ElseIf OrgCell = "/A♯" Or OrgCell = "/B♭" Then
                            Trow = 10
                        ElseIf OrgCell = "/B" Then
                            Trow = 11
                        End If

                        If NumericUpDown1.Value >= 0 Then
                            MyDataGridViews(i).Item(j, 6).Value = "/" & CT_PlusS(Tcolumn, Trow)
                        Else
                            MyDataGridViews(i).Item(j, 6).Value = "/" & CT_MinusS(Tcolumn, Trow)
                        End If

                    End If

                    MyDataGridViews(i).CurrentCell = Nothing '文字選択状態を外す

                End If

            Next j

        Next i

    End Sub

    ''' <summary>
    ''' Switches to flat spelling at the current distance; the key label and rows 4 and 6 all read
    ''' the flat tables directly.
    ''' </summary>
    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        If Label6.Text = "C" Then
            Trow = 0
        ElseIf Label6.Text = "C♯" Or Label6.Text = "D♭" Then
            Trow = 1
        ElseIf Label6.Text = "D" Then
            Trow = 2
        ElseIf Label6.Text = "D♯" Or Label6.Text = "E♭" Then
            Trow = 3
        ElseIf Label6.Text = "E" Then
            Trow = 4
        ElseIf Label6.Text = "F" Then
            Trow = 5
        ElseIf Label6.Text = "F♯" Or Label6.Text = "G♭" Then
            Trow = 6
        ElseIf Label6.Text = "G" Then
            Trow = 7
        ElseIf Label6.Text = "G♯" Or Label6.Text = "A♭" Then
            Trow = 8
        ElseIf Label6.Text = "A" Then
            Trow = 9
        ElseIf Label6.Text = "A♯" Or Label6.Text = "B♭" Then
            Trow = 10
        ElseIf Label6.Text = "B" Then
            Trow = 11
        End If

        If NumericUpDown1.Value >= 0 Then
            Tcolumn = NumericUpDown1.Value
        Else
            Tcolumn = NumericUpDown1.Value * -1
        End If

        ' Example: distance 3 from G (7) gives CT_PlusF(3, 7) = "B♭".
        If NumericUpDown1.Value >= 0 Then
            Label8.Text = CT_PlusF(Tcolumn, Trow)
        Else
            Label8.Text = CT_MinusF(Tcolumn, Trow)

        End If

        ' This loop repeats the ValueChanged loop, using only the flat tables.
        For i = 1 To LLN

            For j = 1 To LLC(i)

                If DT4(i, j) <> "" Then
                    OrgCell = DT4(i, j)

                    If OrgCell <> "|" Then
                        If OrgCell = "C" Then
                            Trow = 0
                        ElseIf OrgCell = "C♯" Or OrgCell = "D♭" Then
                            Trow = 1
                        ElseIf OrgCell = "D" Then
                            Trow = 2
                        ElseIf OrgCell = "D♯" Or OrgCell = "E♭" Then
                            Trow = 3
                        ElseIf OrgCell = "E" Then
                            Trow = 4
                        ElseIf OrgCell = "F" Then
                            Trow = 5
                        ElseIf OrgCell = "F♯" Or OrgCell = "G♭" Then
                            Trow = 6
                        ElseIf OrgCell = "G" Then
                            Trow = 7
                        ElseIf OrgCell = "G♯" Or OrgCell = "A♭" Then
                            Trow = 8
                        ElseIf OrgCell = "A" Then
                            Trow = 9
                        ElseIf OrgCell = "A♯" Or OrgCell = "B♭" Then
                            Trow = 10
                        ElseIf OrgCell = "B" Then
                            Trow = 11
                        End If

                        If NumericUpDown1.Value >= 0 Then
                            MyDataGridViews(i).Item(j, 4).Value = CT_PlusF(Tcolumn, Trow)
                        Else
                            MyDataGridViews(i).Item(j, 4).Value = CT_MinusF(Tcolumn, Trow)
                        End If
                    End If
                End If

                If DT6(i, j) <> "" Then

                    OrgCell = DT6(i, j)

                    If OrgCell <> "|" Then
                        If OrgCell = "/C" Then
                            Trow = 0
                        ElseIf OrgCell = "/C♯" Or OrgCell = "/D♭" Then
                            Trow = 1
                        ElseIf OrgCell = "/D" Then
                            Trow = 2
                        ElseIf OrgCell = "/D♯" Or OrgCell = "/E♭" Then
                            Trow = 3
                        ElseIf OrgCell = "/E" Then
                            Trow = 4
                        ElseIf OrgCell = "/F" Then
                            Trow = 5
                        ElseIf OrgCell = "/F♯" Or OrgCell = "/G♭" Then
                            Trow = 6
                        ElseIf OrgCell = "/G" Then
                            Trow = 7
                        ElseIf OrgCell = "/G♯" Or OrgCell = "/A♭" Then
                            Trow = 8
                        ElseIf OrgCell = "/A" Then
                            Trow = 9
                        ElseIf OrgCell = "/A♯" Or OrgCell = "/B♭" Then
                            Trow = 10
                        ElseIf OrgCell = "/B" Then
                            Trow = 11
                        End If

                        If NumericUpDown1.Value >= 0 Then
                            MyDataGridViews(i).Item(j, 6).Value = "/" & CT_PlusF(Tcolumn, Trow)
                        Else
                            MyDataGridViews(i).Item(j, 6).Value = "/" & CT_MinusF(Tcolumn, Trow)
                        End If

                    End If

                    MyDataGridViews(i).CurrentCell = Nothing '文字選択状態を外す

                End If

            Next j

        Next i

    End Sub

    ''' <summary>
    ''' The first page holds 7 systems and each later page 9. Example: LLN 16 gives (16 - 7) Mod 9 =
    ''' 0, so 9 \ 9 + 1 = 2 pages.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click

        If LLN <= 7 Then
            EndPage = 1
        ElseIf (LLN - 7) Mod 9 = 0 Then
            EndPage = ((LLN - 7) \ 9) + 1
        Else
            EndPage = ((LLN - 7) \ 9) + 2
        End If

        ' Also reset by BeginPrint when the job starts; PrintPage reads it to know which page it
        ' is drawing.
        CPage = 1

        PrintDialog1.Document = PrintDocument1
        PrintDialog1.AllowSomePages = True
        ' The document's controller is taken before the dialog opens, so it can be put back
        ' afterwards.
        Dim Printer As System.Drawing.Printing.PrintController = PrintDocument1.PrintController
        Dim Result As DialogResult = Me.PrintDialog1.ShowDialog()
        '「印刷」ボタンがクリックされたときの処理
        If Result = Windows.Forms.DialogResult.OK Then
            ' Mono's PrintDialog wraps the controller in a status dialog, whose hidden form outlives
            ' the print and through which a later preview would print. .NET leaves it as it was.
            PrintDocument1.PrintController = Printer
            ' Print raises BeginPrint, then PrintPage once per page until HasMorePages is False.
            PrintDocument1.Print()
        End If

    End Sub

    ''' <summary>
    ''' Draws one page per call and keeps its place in CPage. Page 1 carries the title block and
    ''' systems 1 to 7, and each later page carries nine more. Every system is redrawn from its grid
    ''' cell by cell, moving a fixed distance for each kind of column rather than using the
    ''' on-screen widths.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' Only the left margin and Pw are taken from the margins; Tm is overwritten with fixed
        ' positions further down.
        Dim PrintArea As Rectangle = e.MarginBounds
        Dim Lm As Integer = PrintArea.Left
        Dim Tm As Integer = PrintArea.Top
        Dim Pw As Integer = PrintArea.Width

        ' Graphics of the form on screen, used only to measure text with TextRenderer, and
        ' disposed at the end of the page.
        Dim gp As Graphics = Me.CreateGraphics
        Dim sz As Size

        ' Mono's printer graphics places a display unit (1/100 in) as a point (1/72 in), so the
        ' page is scaled back to the preview's size; set, not added, as every page gets the same
        ' Graphics. .NET's printer and every preview need none.
        If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso Not PrintDocument1.PrintController.IsPreview Then
            e.Graphics.Transform = New System.Drawing.Drawing2D.Matrix(0.72, 0, 0, 0.72, 0, 0)
        End If

        If CPage = 1 Then

            ' The title starts at y 100 whatever the top margin is.
            Tm = 100

            ' This value, not the one from the menu handlers, decides when printing stops.
            ' Example: LLN 20 gives 13 Mod 9 = 4, so 13 \ 9 + 2 = 3 pages.
            If LLN <= 7 Then
                EndPage = 1
            ElseIf (LLN - 7) Mod 9 = 0 Then
                EndPage = ((LLN - 7) \ 9) + 1
            Else
                EndPage = ((LLN - 7) \ 9) + 2
            End If

            Dim font1 As Font = New Font("Times New Roman", 9)
            ' Measured up front so the composer line can be right-aligned at Lm + Pw minus its
            ' width.
            sz = TextRenderer.MeasureText(gp, "作曲者: " & Mcomposer, font1)

            ' Each title line is centred on its own measured width, moved 20 pixels left, with 30
            ' pixels between lines.
            If TextBox1.Text <> "" Then
                TBLL = TextBox1.Lines.Length

                Dim PLines() As String = TextBox1.Lines
                For i = 0 To TBLL - 1

                    Dim font2 As Font = New Font("Arial", 24)
                    Dim sz2 As Size = TextRenderer.MeasureText(gp, PLines(i), font2)
                    e.Graphics.DrawString(PLines(i), New Font("Arial", 24), Brushes.Black, Lm - 20 + (Pw - sz2.Width) / 2, Tm)

                    Tm = Tm + 30

                Next i
            End If

            ' The lyricist is printed on the left and the composer on the right, both 45 pixels
            ' below the start of the last title line.
            If Lwriter <> "" Then
                e.Graphics.DrawString("作詞者: " & Lwriter, New Font("Times New Roman", 9), Brushes.Black, Lm, Tm + 45)
            End If

            If Mcomposer <> "" Then
                e.Graphics.DrawString("作曲者: " & Mcomposer, New Font("Times New Roman", 9), Brushes.Black, Lm + Pw - sz.Width, Tm + 45)
            End If

            If TD = True Then
                e.Graphics.DrawString("参照テンポ :  拍数/分 ＝ " & RTempo1, New Font("Arial", 10), Brushes.Black, Lm + 10, Tm + 70)
            End If

            ' Format "+0;-0" always shows a sign: 3 prints as "+3" and -2 as "-2". The transposed
            ' key is printed in bold only when the distance is not 0.
            If NumericUpDown1.Value <> 0 Then
                e.Graphics.DrawString("移調後のキー ＝", New Font("Arial", 10), Brushes.Black, Lm + 250, Tm + 70)
                e.Graphics.DrawString(Label8.Text, New Font("Arial", 14, FontStyle.Bold), Brushes.Black, Lm + 370, Tm + 65)
                e.Graphics.DrawString("（基準キー ＝ " & OKey & "、移調量 ＝ " & Format(NumericUpDown1.Value, "+0;-0") & "）", New Font("Arial", 10), Brushes.Black, Lm + 430, Tm + 70)

            Else
                e.Graphics.DrawString("（基準キー ＝ " & OKey & "）", New Font("Arial", 10), Brushes.Black, Lm + 430, Tm + 70)
            End If

            ' Systems start at y 320 whatever the height of the title. Seven systems 100 apart put
            ' the last one at 920, which leaves room above the footer at y 1100.
            Tm = 360 - 40

            ' Page 1 takes systems 1 to 7, or every system when there are fewer.
            PStartLine = 1
            If LLN <= 7 Then
                PEndLine = LLN
            Else
                PEndLine = 7
            End If


            ' For each system, the printed width is computed first so that the line can be
            ' centred, and then each column is drawn left to right.
            For i = PStartLine To PEndLine

                '''''''''''''''''''''''''''''''''''''　行幅の計算　'''''''''''''''''''''''''''''''''''
                For k = 0 To LLC(i)
                    ' TLine(i) starts at 2 for column 0 and adds 29 for each beat column (width
                    ' 35) and 2 for any other column. Example: one 4-beat bar gives 2 + 2 + 4 × 29
                    ' + 2 + 2 = 124.
                    If k = 0 Then
                        TLine(i) = 2
                    Else
                        If MyDataGridViews(i).Columns(k).Width = 35 Then
                            TLine(i) = TLine(i) + 29
                        Else
                            TLine(i) = TLine(i) + 2
                        End If
                    End If

                Next k

                ' Centres the system 60 pixels in from the page's left edge. The last of several
                ' systems uses the previous system's width, so it starts at the same x as the
                ' system above it.
                If i = 1 Or i < LLN Then
                    Lm = 60 + (Pw - TLine(i)) / 2
                Else
                    Lm = 60 + (Pw - TLine(i - 1)) / 2
                End If

                '''''''''''''''''''''''''''''''''''''　小節線の描画　''''''''''''''''''''''''''''''''''''''''''

                For k = 0 To LLC(i)

                    ' The end column of the whole piece draws all five rows in bold at the current
                    ' x, and x does not move after it.
                    If i = LLN And k = LLC(i) Then

                        '''''''''''''''''''''''''''''''''''''　小節数の描画　''''''''''''''''''''''''''''''''''

                        If IsDBNull(MyDataGridViews(i).Item(k, 1).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 1).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 15)

                        '''''''''''''''''''''''''''''''''''''　拍数の描画　''''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 2).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 26)

                        '''''''''''''''''''''''''''''''''''''　コードの描画　''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 4).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 37)

                        '''''''''''''''''''''''''''''''''''''　歌詞の描画　''''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 48)


                        '''''''''''''''''''''''''''''''''''''　譜面の描画　''''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 6).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 59)

                    Else

                        ' In a beat column the bar number goes at Tm + 8 in 10-point type, the
                        ' beat in 7-point type, the chord at Tm + 38, row 5 centred in a slot and
                        ' row 6 7 pixels in; x then moves 29.
                        If MyDataGridViews(i).Columns(k).Width = 35 Then

                            ''''''''''''''''''''''''''''''''''''　小節数の描画　'''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 1).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 1).Value, New Font("Arial", 10), Brushes.Black, Lm, Tm + 8)

                            ''''''''''''''''''''''''''''''''''''　拍数の描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 2).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 2).Value, New Font("Arial", 7), Brushes.Black, Lm, Tm + 26)

                            ''''''''''''''''''''''''''''''''''''　コードの描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 4).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 4).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 38)


                            ''''''''''''''''''''''''''''''''''　２段の歌詞の描画（偶数部分） '''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 5).Value) = False Then
                                ' Row 5 is centred in a 23-pixel slot that starts 4 pixels in when
                                ' the chord and row 5 are both one character long, and 9 pixels in
                                ' otherwise. Example: a measured width of 9 gives an offset of 7,
                                ' so the text is drawn at Lm + 11 or Lm + 16.
                                Dim font3 As Font = New Font("Arial", 7)
                                Dim sz3 As Size = TextRenderer.MeasureText(gp, MyDataGridViews(i).Item(k, 5).Value, font3)

                                ' An empty chord cell's ToString gives "", of length 0, so it
                                ' takes the 9-pixel branch.
                                If MyDataGridViews(i).Item(k, 4).Value.ToString.Length = 1 And MyDataGridViews(i).Item(k, 5).Value.length = 1 Then
                                    e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 7), Brushes.Black, Lm + 4 + (23 - sz3.Width) / 2, Tm + 51)
                                Else

                                    e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 7), Brushes.Black, Lm + 9 + (23 - sz3.Width) / 2, Tm + 51)
                                End If
                            End If

                            ''''''''''''''''''''''''''''''''''''　譜面の描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 6).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 6).Value, New Font("Arial", 8), Brushes.Black, Lm + 7, Tm + 60)

                            ' This step matches the 29 per beat column that TLine counts.
                            Lm = Lm + 29

                        Else

                            '''''''''''''''''''''''''''''''''''''　小節数の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 1).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 1).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 15)

                            '''''''''''''''''''''''''''''''''''''　拍数の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 2).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 2).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 26)

                            '''''''''''''''''''''''''''''''''''''　コードの描画　''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 4).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 4).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 37)


                            '''''''''''''''''''''''''''''''''''''　歌詞の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 5).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 48)


                            '''''''''''''''''''''''''''''''''''''　譜面の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 6).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 6).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 59)


                            ' Every non-beat column (bar columns and the lead column) moves x by
                            ' 4.
                            Lm = Lm + 4

                        End If


                    End If


                Next k

                ' Each system is printed 100 pixels below the previous one, the same spacing as on
                ' screen.
                Tm = Tm + 100

            Next i

            Dim PgstrName As String

            ' The footer goes at y 1100 and the page number at x 700; both positions are fixed,
            ' not taken from the margins.
            PgstrName = "Printed by using ""Hey Iccho Agali !"" chord transpose software designed by Contoso Ltd."
            e.Graphics.DrawString(PgstrName, New Font("Arial", 9), Brushes.Black, e.MarginBounds.X, 1100)

            e.Graphics.DrawString("Page " & CPage, New Font("Arial", 9), Brushes.Black, 700, 1100)

            ' Page 1 asks for another page only when more than 7 systems exist.
            If LLN > 7 Then
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

        Else    '2ページ目以降

            ' Later pages start at y 120 and hold nine systems, so the last one is at 120 + 800 =
            ' 920, matching page 1.
            Tm = 150 - 30

            ' Page n starts at system 9(n - 1) - 1, so page 2 starts at 8 and page 3 at 17, each
            ' picking up right after the previous page's last system.
            PStartLine = 9 * (CPage - 1) - 1

            ' Page n ends at system 9(n - 1) + 7 or at LLN, whichever is smaller; page 2 covers
            ' systems 8 to 16.
            If LLN > (9 * (CPage - 1) + 7) Then
                PEndLine = 9 * (CPage - 1) + 7
            Else
                PEndLine = LLN
            End If

            For i = PStartLine To PEndLine

                '''''''''''''''''''''''''''''''''''''　行幅の計算　'''''''''''''''''''''''''''''''''''
                For k = 0 To LLC(i)
                    ' The width is rebuilt exactly as on page 1, so a system is centred the same
                    ' way on any page.
                    If k = 0 Then
                        TLine(i) = 2
                    Else
                        If MyDataGridViews(i).Columns(k).Width = 35 Then
                            TLine(i) = TLine(i) + 29
                        Else
                            TLine(i) = TLine(i) + 2
                        End If
                    End If

                Next k

                ' This uses the same centring rule as page 1, including the previous system's
                ' width for the last system.
                If i = 1 Or i < LLN Then
                    Lm = 60 + (Pw - TLine(i)) / 2
                Else
                    Lm = 60 + (Pw - TLine(i - 1)) / 2
                End If

                '''''''''''''''''''''''''''''''''''　小節線の描画　''''''''''''''''''''''''''''''''''''''''

                For k = 0 To LLC(i)

                    If i = LLN And k = LLC(i) Then

                        '''''''''''''''''''''''''''''''''''''　小節数の描画　''''''''''''''''''''''''''''''''

                        If IsDBNull(MyDataGridViews(i).Item(k, 1).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 1).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 15)

                        '''''''''''''''''''''''''''''''''''''　拍数の描画　'''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 2).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 26)

                        '''''''''''''''''''''''''''''''''''''　コードの描画　'''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 4).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 37)

                        '''''''''''''''''''''''''''''''''''''　歌詞の描画　'''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 48)


                        '''''''''''''''''''''''''''''''''''''　譜面の描画　'''''''''''''''''''''''''''''''''

                        e.Graphics.DrawString(MyDataGridViews(i).Item(k, 6).Value, New Font("Arial", 9, FontStyle.Bold), Brushes.Black, Lm, Tm + 59)

                    Else

                        If MyDataGridViews(i).Columns(k).Width = 35 Then

                            '''''''''''''''''''''''''''''''''''''　小節数の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 1).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 1).Value, New Font("Arial", 10), Brushes.Black, Lm, Tm + 8)

                            '''''''''''''''''''''''''''''''''''''　拍数の描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 2).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 2).Value, New Font("Arial", 7), Brushes.Black, Lm, Tm + 26)

                            '''''''''''''''''''''''''''''''''''''　コードの描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 4).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 4).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 38)

                            '''''''''''''''''''''''''''''''''''''　２段の歌詞の描画（偶数部分） '''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 5).Value) = False Then
                                Dim font3 As Font = New Font("Arial", 7)
                                Dim sz3 As Size = TextRenderer.MeasureText(gp, MyDataGridViews(i).Item(k, 5).Value, font3)

                                If MyDataGridViews(i).Item(k, 4).Value.ToString.Length = 1 And MyDataGridViews(i).Item(k, 5).Value.length = 1 Then
                                    e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 7), Brushes.Black, Lm + 4 + (23 - sz3.Width) / 2, Tm + 51)
                                Else

                                    e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 7), Brushes.Black, Lm + 9 + (23 - sz3.Width) / 2, Tm + 51)
                                End If
                            End If

                            ''''''''''''''''''''''''''''''''''''　譜面の描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 6).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 6).Value, New Font("Arial", 8), Brushes.Black, Lm + 7, Tm + 60)

                            Lm = Lm + 29

                        Else

                            '''''''''''''''''''''''''''''''''''　小節数の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 1).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 1).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 15)

                            ''''''''''''''''''''''''''''''''''''　拍数の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 2).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 2).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 26)

                            ''''''''''''''''''''''''''''''''''''　コードの描画　'''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 4).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 4).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 37)


                            ''''''''''''''''''''''''''''''''''''　歌詞の描画　'''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 5).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 5).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 48)


                            '''''''''''''''''''''''''''''''''''''　譜面の描画　''''''''''''''''''''''''''''''''''

                            If IsDBNull(MyDataGridViews(i).Item(k, 6).Value) = False Then e.Graphics.DrawString(MyDataGridViews(i).Item(k, 6).Value, New Font("Arial", 9), Brushes.Black, Lm, Tm + 59)

                            Lm = Lm + 4

                        End If


                    End If

                Next k

                ' The footer is drawn once, after the page's last system.
                If i = PEndLine Then
                    Dim PgstrName As String

                    PgstrName = "Printed by using ""Hey Iccho Agali !"" chord transpose software designed by Contoso Ltd."
                    e.Graphics.DrawString(PgstrName, New Font("Arial", 9), Brushes.Black, e.MarginBounds.X, 1100)

                    e.Graphics.DrawString("Page " & CPage, New Font("Arial", 9), Brushes.Black, 700, 1100)
                End If

                Tm = Tm + 100

            Next i

            ' Stops once CPage reaches the EndPage recomputed on page 1. Example: with LLN 20,
            ' page 3 draws systems 17 to 20 and ends the job.
            If CPage >= EndPage Then
                e.HasMorePages = False
            Else
                e.HasMorePages = True
            End If

        End If

        ' CPage survives between PrintPage calls; BeginPrint sets it back to 1 for each print or
        ' preview.
        CPage = CPage + 1

        ' Only the measuring Graphics is disposed here; the many Font objects created above are
        ' not disposed.
        gp.Dispose()

    End Sub

    ''' <summary>
    ''' Raised at the start of every print job and every preview render, so numbering restarts at
    ''' page 1 even if an earlier job stopped part-way.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        CPage = 1
    End Sub

    ''' <summary>
    ''' Opens page setup on fresh default settings, and OK prints straight away with no print
    ''' dialog.
    ''' </summary>
    Private Sub PrintSettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSettingsToolStripMenuItem.Click

        If LLN <= 7 Then
            EndPage = 1
        ElseIf (LLN - 7) Mod 9 = 0 Then
            EndPage = ((LLN - 7) \ 9) + 1
        Else
            EndPage = ((LLN - 7) \ 9) + 2
        End If

        PageSetupDialog1.Document = PrintDocument1
        PrintDialog1.AllowSomePages = True
        ' A new PageSettings each time discards whatever was chosen on a previous visit.
        PageSetupDialog1.PageSettings = New System.Drawing.Printing.PageSettings
        Dim Result As DialogResult = Me.PageSetupDialog1.ShowDialog()

        If Result = Windows.Forms.DialogResult.OK Then
            ' Reset here as well as in BeginPrint before the job starts.
            CPage = 1
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' Previews the sheet in a fixed 700 by 950 window at 75 percent zoom; the preview runs the
    ''' same BeginPrint and PrintPage handlers as printing.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem1.Click

        If LLN <= 7 Then
            EndPage = 1
        ElseIf (LLN - 7) Mod 9 = 0 Then
            EndPage = ((LLN - 7) \ 9) + 1
        Else
            EndPage = ((LLN - 7) \ 9) + 2
        End If

        CPage = 1

        Dim pw As Integer = Screen.PrimaryScreen.Bounds.Width

        PrintPreviewDialog1.Document = PrintDocument1
        Dim Printer As System.Drawing.Printing.PrintController = PrintDocument1.PrintController

        With PrintPreviewDialog1
            ' Centres the window horizontally at the top of the primary screen. Example: a
            ' 1920-pixel-wide screen gives x = 610.
            .Location = New Point((pw - 700) / 2, 0)
            .Width = 700
            .Height = 950
            .PrintPreviewControl.Zoom = 0.75
            .ShowDialog()
        End With

        ' Mono's preview keeps its own controller in the document and leaves its hidden status
        ' form open, which would keep the program running with no window. .NET does neither.
        PrintDocument1.PrintController = Printer
        ' Walks OpenForms from the end, because disposing a form removes it from the collection
        ' and a forward walk would skip the next entry.
        For i = Application.OpenForms.Count - 1 To 0 Step -1
            If Application.OpenForms(i).Name = "PrintingDialog" Then Application.OpenForms(i).Dispose()
        Next

    End Sub

    ''' <summary>
    ''' Asks for confirmation, with Cancel as the default button. OK closes only this form, although
    ''' the message asks about ending the program; Cancel does nothing.
    ''' </summary>
    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click

        Dim btn As DialogResult
        Dim myTitle As String = "確認"
        Dim myMsg As String = "本当にこのプログラムを終了しますか？"
        'ボタン付き(OK, Cancelボタン)メッセージボックスの表示
        btn = MessageBox.Show( _
            myMsg, _
            myTitle, _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Exclamation, _
            MessageBoxDefaultButton.Button2)

        If btn = DialogResult.OK Then
            Me.Close()
        ElseIf btn = DialogResult.Cancel Then

        End If

    End Sub

    ''' <summary>
    ''' Left alignment re-enables the indent box; the choice takes effect only when Button1 rebuilds
    ''' the sheet.
    ''' </summary>
    Private Sub RadioButton3_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton3.Click
        If RadioButton3.Checked = True Then
            NumericUpDown2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Centring sets the indent to 0 and disables the box. Setting 0 raises NumericUpDown2's
    ''' ValueChanged, which stores 0 in INDT unless FLG1 is 1.
    ''' </summary>
    Private Sub RadioButton4_Click(sender As System.Object, e As System.EventArgs) Handles RadioButton4.Click
        If RadioButton4.Checked = True Then
            NumericUpDown2.Value = 0
            NumericUpDown2.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' FLG1 stays 1 after a rebuild started from Button1, so from then on INDT changes only through
    ''' Button1.
    ''' </summary>
    Private Sub NumericUpDown2_ValueChanged(sender As System.Object, e As System.EventArgs) Handles NumericUpDown2.ValueChanged
        If FLG1 <> 1 Then
            INDT = NumericUpDown2.Value
        End If
    End Sub

    ''' <summary>
    ''' Applies the chosen alignment, removes every grid and rule of the current build from Panel1,
    ''' and rebuilds the sheet. LLN still holds the current build's count here, which matches the
    ''' controls being removed. The rule index i + 4 matches the index MakeSheet uses.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If RadioButton3.Checked = True Then
            ALMT = 1
            INDT = NumericUpDown2.Value
        ElseIf RadioButton4.Checked = True Then
            ALMT = 2
        End If

        For i = 1 To LLN    ' LLN はシステム数
            Panel1.Controls.Remove(MyDataGridViews(i))
            Panel1.Controls.Remove(MyPanels(i + 4))
        Next

        MakeSheet()
    End Sub

    ''' <summary>
    ''' Shows AboutBox1 as a modal dialog each time the item is chosen.
    ''' </summary>
    Private Sub UsersManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsersManualToolStripMenuItem.Click
        Dim AboutBox1 As New AboutBox1()

        ' ダイアログとして表示する
        AboutBox1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only shows an information message; nothing else happens.
    ''' </summary>
    Private Sub VersionInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionInformationToolStripMenuItem.Click
        Dim myTitle As String = "ただ今準備中"
        Dim myMsg As String = "ただ今準備中です。バージョンアップ情報は、Contoso の Web サイトにて公開されます。"
        'アイコンとボタン付き(OKボタンのみ)メッセージボックス
        MessageBox.Show( _
            myMsg, _
            myTitle, _
            MessageBoxButtons.OK, _
            MessageBoxIcon.Information)

        Exit Sub

    End Sub

End Class
