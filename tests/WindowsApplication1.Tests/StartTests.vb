''' <summary>
''' Runs the program's own startup through My.MyProject.Application.Run and drives it from
''' Application.Idle, because Run blocks until the program ends. One test checks which form startup
''' opens. The other walks through a hand-over, a preview, a print and a confirmed close, then
''' checks that the message loop ends with the last window.
''' </summary>
Public Class StartTests
    Inherits FormsTest

    <Fact>
    Public Sub StartOpensTheChordInputSheet()
        Dim opened As Form = Nothing
        Dim idle As EventHandler =
            Sub(s, e)
                ' The first idle tick after a form opens takes that form and closes it, which ends
                ' Run; later ticks do nothing once opened is set.
                If opened Is Nothing AndAlso Application.OpenForms.Count > 0 Then
                    opened = Application.OpenForms(0)
                    opened.Close()
                End If
            End Sub
        AddHandler Application.Idle, idle
        Try
            Global.WindowsApplication1.My.MyProject.Application.Run(New String() {})
        Finally
            RemoveHandler Application.Idle, idle
        End Try
        Assert.IsType(Of コード入力シート)(opened)
    End Sub

    <Fact>
    Public Sub TheProgramEndsWithItsLastWindowAfterAPreviewAndAPrint()
        Dim started = False
        Dim ended = True
        Dim script As EventHandler =
            Sub(s, e)
                Dim sheet = Application.OpenForms.OfType(Of コード入力シート)().FirstOrDefault()
                ' Idle keeps firing, including during the nested dialogs, so started keeps the
                ' script from running more than once.
                If started OrElse sheet Is Nothing OrElse Not sheet.Visible Then Return
                started = True
                Dim view = HandOver(sheet)
                view.PrintDocument1.PrintController = New PreviewPrintController
                Preview(view)
                Answer(DialogResult.OK, Sub() view.PrintToolStripMenuItem.PerformClick(), Function(f) f.Text)
                Answer(DialogResult.OK, Sub() view.CloseToolStripMenuItem.PerformClick(), Function(f) f.Text)
            End Sub
        ' A program that keeps running with no window is stopped after a while, and the test fails.
        Dim watch As New Timer With {.Interval = 20000}
        AddHandler watch.Tick, Sub(s, e)
                                   ' This is reached only if the program is still running after 20
                                   ' s; ExitThread ends Run so that the asserts below can report
                                   ' it.
                                   ended = False
                                   watch.Stop()
                                   Application.ExitThread()
                               End Sub
        AddHandler Application.Idle, script
        watch.Start()
        Try
            Global.WindowsApplication1.My.MyProject.Application.Run(New String() {})
        Finally
            watch.Dispose()
            RemoveHandler Application.Idle, script
        End Try
        Assert.True(started)
        Assert.True(ended, "the program kept running after its last window closed")
    End Sub

End Class
