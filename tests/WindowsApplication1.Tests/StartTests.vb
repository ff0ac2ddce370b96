Public Class StartTests
    Inherits FormsTest

    <Fact>
    Public Sub StartOpensTheChordInputSheet()
        Dim opened As Form = Nothing
        Dim idle As EventHandler =
            Sub(s, e)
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

End Class
