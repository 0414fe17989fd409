Imports System.Reflection

''' <summary>
''' Closes each message box that the code under test shows, from a Forms timer on the test's
''' thread, and hands its text on. Mono's message box keeps its text in the field msgbox_text.
''' </summary>
Friend Class MessageBoxCloser
    Private WithEvents _timer As New Timer With {.Interval = 100}
    Private ReadOnly _onText As Action(Of String)
    Public ReadOnly Texts As New List(Of String)

    Public Sub New(Optional ByVal onText As Action(Of String) = Nothing)
        _onText = onText
        _timer.Start()
    End Sub

    Private Sub CloseMessageBoxes(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        For Each f As Form In Application.OpenForms
            Dim field As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If field IsNot Nothing AndAlso f.Visible Then
                Texts.Add(CStr(field.GetValue(f)))
                If _onText IsNot Nothing Then _onText(Texts.Last)
                f.Close()
                Exit For
            End If
        Next
    End Sub

    Public Sub [Stop]()
        _timer.Dispose()
    End Sub
End Class
