''' <summary>
''' Enters songs through the chord input sheet's own controls and answers the modal dialogs that
''' the forms open, as a user would.
''' </summary>
Public MustInherit Class FormsTest
    Implements IDisposable

    Public Const Beats As Integer = 4

    ''' <summary>
    ''' A fresh chord input sheet, shown, with an empty chart of the given shape built by its button.
    ''' </summary>
    Public Shared Function NewSheet(bars As Integer, perLine As Integer, key As String) As コード入力シート
        Module1.BarMax = 0
        Module1.ALMT = 0
        Module1.INDT = 0
        Dim sheet As New コード入力シート
        sheet.Show()
        sheet.NumericUpDown2.Value = Beats
        sheet.NumericUpDown3.Value = bars
        sheet.NumericUpDown4.Value = perLine
        sheet.Button1.PerformClick()
        sheet.ComboBox1.SelectedItem = key
        Return sheet
    End Function

    ''' <summary>
    ''' The grid column of a beat: column 0 is the lead-in, and each bar takes an opening column,
    ''' its beats, a closing column and a gap column.
    ''' </summary>
    Public Shared Function Col(bar As Integer, beat As Integer) As Integer
        Return 1 + (bar - 1) * (Beats + 3) + beat
    End Function

    ''' <summary>
    ''' モード → 譜面確認と移調, and the view it opens.
    ''' </summary>
    Public Shared Function HandOver(sheet As コード入力シート) As 譜面確認と移調
        sheet.View_EnToolStripMenuItem.PerformClick()
        Return Application.OpenForms.OfType(Of 譜面確認と移調)().Single()
    End Function

    Public Shared Function Grids(view As 譜面確認と移調) As DataGridView()
        Return view.Panel1.Controls.OfType(Of DataGridView)().ToArray()
    End Function

    ''' <summary>
    ''' Runs the action; the first modal form it opens is handed to look, then closed with the
    ''' button that gives result, or is labelled so (Mono's print dialog sets its result in its
    ''' OK button's own handler). Returns what look returned.
    ''' </summary>
    Public Shared Function Answer(Of T)(result As DialogResult, action As Action, look As Func(Of Form, T)) As T
        Dim seen As T = Nothing
        Dim done As Boolean = False
        Dim idle As EventHandler =
            Sub(s, e)
                Dim dialog = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                If done OrElse dialog Is Nothing OrElse Not dialog.Visible Then Return
                done = True
                seen = look(dialog)
                Dim button = Buttons(dialog).FirstOrDefault(Function(b) b.DialogResult = result OrElse b.Text = result.ToString())
                If button IsNot Nothing Then button.PerformClick() Else dialog.DialogResult = result
            End Sub
        AddHandler Application.Idle, idle
        Try
            action()
        Finally
            RemoveHandler Application.Idle, idle
        End Try
        Assert.True(done, "no dialog opened")
        Return seen
    End Function

    ''' <summary>
    ''' ファイル → 印刷プレビュー, closed once the preview has drawn its pages. Returns how many pages
    ''' PrintPage gave it.
    ''' </summary>
    Public Shared Function Preview(view As 譜面確認と移調) As Integer
        Dim pages = 0
        AddHandler view.PrintDocument1.PrintPage, Sub(s, e) pages += 1
        Return Answer(DialogResult.Cancel, Sub() view.PrintPreviewToolStripMenuItem1.PerformClick(),
               Function(f)
                   Dim until = Now.AddSeconds(10)
                   While pages = 0 AndAlso Now < until
                       Application.DoEvents()
                   End While
                   Return pages
               End Function)
    End Function

    Public Shared Function Buttons(c As Control) As IEnumerable(Of Button)
        Return c.Controls.OfType(Of Button)().Concat(c.Controls.Cast(Of Control)().SelectMany(Function(child) Buttons(child)))
    End Function

    ''' <summary>
    ''' Closes every form a test left open.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
    End Sub

End Class
