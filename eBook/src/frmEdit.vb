Public Class frmEdit
    ''' <summary>
    ''' The text is copied to AppStrings.DocumentText on close so it outlasts this window.
    ''' </summary>
    Private Sub frmEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        AppStrings.DocumentText = DocumentTextBox.Text
    End Sub

    Private Sub frmEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = frmMain.Icon
        ' Length zero places the caret after the first character without selecting anything.
        DocumentTextBox.Select(1, 0)
    End Sub

    Private Sub OpenTemplateButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenTemplateButton.Click
        frmFindAndReplace.ShowDialog()
    End Sub
End Class
