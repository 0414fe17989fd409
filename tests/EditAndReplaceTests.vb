Imports System.Reflection
Imports eBook

''' <summary>
''' Drives eBook's forms through their default instances in My.MyProject.Forms. The tests cover
''' Replace All in frmFindAndReplace on frmEdit's DocumentTextBox, the enabling of its button,
''' AppStrings.DocumentText passing through frmMain's edit button into frmEdit and back, and the
''' fore color bar. A MessageBoxCloser catches the message boxes. Its timer runs on this thread, so
''' it can only close a box while that box's modal loop is pumping messages.
''' </summary>
Public Class EditAndReplaceTests

    ' Runs Replace All in frmFindAndReplace on frmEdit's text, as frmEdit's button opens it, and
    ' gives back the message that it shows.
    Private Shared Function ReplaceAll(ByVal findWhat As String, ByVal replaceWith As String, ByVal matchCase As Boolean) As String
        Dim dialog As frmFindAndReplace = eBook.My.MyProject.Forms.frmFindAndReplace
        dialog.FindWhatTextBox.Text = findWhat
        dialog.ReplaceWithTextBox.Text = replaceWith
        dialog.MatchCaseCheckBox.Checked = matchCase
        ' The closer starts before the click because the message box blocks PerformClick until the
        ' closer's timer closes it; Stop then ends the timer so it does not outlive this call.
        Dim closer As New MessageBoxCloser()
        dialog.Show()
        dialog.ReplaceAllButton.PerformClick()
        closer.Stop()
        ' Single throws unless exactly one message box was shown.
        Return closer.Texts.Single()
    End Function

    <Fact>
    Public Sub ReplaceAllIgnoresCaseAndCountsInThePlural()
        eBook.My.MyProject.Forms.frmEdit.DocumentTextBox.Text = "The cat saw the dog" & vbCrLf & "by THE door."
        Dim message As String = ReplaceAll("the", "a", False)
        Assert.Equal("a cat saw a dog" & vbCrLf & "by a door.", eBook.My.MyProject.Forms.frmEdit.DocumentTextBox.Text)
        ' Without match case, The, the and THE all match, giving 3 and the plural wording.
        Assert.Equal("3 replacements being made in this document." & vbCrLf & vbCrLf & "There were.", message)
    End Sub

    <Fact>
    Public Sub ReplaceAllWithMatchCaseCountsOneInTheSingular()
        eBook.My.MyProject.Forms.frmEdit.DocumentTextBox.Text = "The cat saw the dog" & vbCrLf & "by THE door."
        Dim message As String = ReplaceAll("the", "a", True)
        Assert.Equal("The cat saw a dog" & vbCrLf & "by THE door.", eBook.My.MyProject.Forms.frmEdit.DocumentTextBox.Text)
        ' With match case, only the lowercase "the" matches, so the count is 1 and the message
        ' uses the singular wording.
        Assert.Equal("1 replacement being made in this document." & vbCrLf & vbCrLf & "There was.", message)
    End Sub

    <Fact>
    Public Sub AnEmptyFindWhatDisablesReplaceAll()
        Dim dialog As frmFindAndReplace = eBook.My.MyProject.Forms.frmFindAndReplace
        Assert.False(dialog.ReplaceAllButton.Enabled)
        dialog.FindWhatTextBox.Text = "cat"
        Assert.True(dialog.ReplaceAllButton.Enabled)
        dialog.FindWhatTextBox.Text = ""
        Assert.False(dialog.ReplaceAllButton.Enabled)
        ' Disposing drops the default instance, so the next access to
        ' My.MyProject.Forms.frmFindAndReplace builds a new form.
        dialog.Dispose()
    End Sub

    ' frmMain's edit button opens frmEdit on the document's text; a timer edits it there and
    ' closes the window, and the pages then use the edited text.
    <Fact>
    Public Sub TheEditButtonKeepsTheEditedTextOnClosing()
        AppStrings.DocumentText = "first text"
        Dim seen As String = Nothing
        ' The test relies on the click returning only after frmEdit closes. This Forms timer ticks
        ' on the same thread while frmEdit is open, waits until the form is visible, and then
        ' records and replaces its text before closing it.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim edit As frmEdit = eBook.My.MyProject.Forms.frmEdit
                                   If Not edit.Visible Then Return
                                   timer.Stop()
                                   seen = edit.DocumentTextBox.Text
                                   edit.DocumentTextBox.Text = "edited text"
                                   edit.Close()
                               End Sub
        timer.Start()
        Dim main As New frmMain
        ' The main form is never shown, so the protected OnClick is called through reflection to
        ' raise the button's Click event.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.cmdEditDocument, {EventArgs.Empty})
        timer.Dispose()
        Assert.Equal("first text", seen)
        Assert.Equal("edited text", AppStrings.DocumentText)
    End Sub

    <Fact>
    Public Sub MovingTheForeColorBarSetsTheGreyOfTheText()
        Dim main As New frmMain
        main.ForeColorTrackBar.Value = 55
        ' A bar value of 55 is expected to give grey 200 in each channel (255 - 55 = 200); ToArgb
        ' compares only the value, because Color equality also weighs whether a color is named.
        Assert.Equal(Color.FromArgb(200, 200, 200).ToArgb(), main.lblForeColor.BackColor.ToArgb())
    End Sub
End Class
