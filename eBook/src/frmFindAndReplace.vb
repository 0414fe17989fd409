Public Class frmFindAndReplace

#Region " Windows Form Designer generated code "
    Dim intCount As Integer
    Dim intLastFound As Integer
    Dim blnFound As Boolean
#End Region
    Public Function PluralSuffix(ByVal value As Integer) As String
        If value = 1 Then
            PluralSuffix = String.Empty
        Else
            PluralSuffix = "s"
        End If
    End Function

    Public Function WasWere(ByVal value As Integer) As String
        If value = 1 Then
            WasWere = "was"
        Else
            WasWere = "were"
        End If
    End Function

    Private Sub FindWhatTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindWhatTextBox.TextChanged
        If FindWhatTextBox.Text = String.Empty Then
            ReplaceAllButton.Enabled = False
        Else
            ReplaceAllButton.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Occurrences are counted before replacing, so the count reflects the original text.
    ''' </summary>
    Private Sub ReplaceAllButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReplaceAllButton.Click
        Dim i As Integer
        ' This local hides the class-level intCount, so every click starts counting from zero.
        Dim intCount As Integer
        ' InStr is 1-based and returns 0 when nothing more is found, which ends the loop. The next
        ' search starts after the text found, as Replace does, so overlapping hits count once. For
        ' example, "ab" in "abab" gives 1, 3, then 0, a count of 2, and "aa" in "aaa" a count of 1.
        Do
            If MatchCaseCheckBox.Checked = True Then
                i = InStr(i + 1, frmEdit.DocumentTextBox.Text, FindWhatTextBox.Text, CompareMethod.Binary)
            Else
                ' Both strings are lowercased so the binary comparison ignores case.
                i = InStr(i + 1, frmEdit.DocumentTextBox.Text.ToLower, FindWhatTextBox.Text.ToLower, CompareMethod.Binary)
            End If
            If i > 0 Then
                intCount = intCount + 1
                i = i + Len(FindWhatTextBox.Text) - 1
            End If
        Loop Until i = 0

        If MatchCaseCheckBox.Checked = True Then
            ' A count of -1 replaces every occurrence from position 1.
            frmEdit.DocumentTextBox.Text = Replace(frmEdit.DocumentTextBox.Text, FindWhatTextBox.Text, ReplaceWithTextBox.Text, 1, -1, CompareMethod.Binary)
        Else
            frmEdit.DocumentTextBox.Text = Replace(frmEdit.DocumentTextBox.Text, FindWhatTextBox.Text, ReplaceWithTextBox.Text, 1, -1, CompareMethod.Text)
        End If
        Me.Hide()
        MsgBox(intCount & " replacement" & PluralSuffix(intCount) & " being made in this document." & vbCrLf & vbCrLf & _
     "There " & WasWere(intCount) & ".", MsgBoxStyle.OkOnly, "Replacement Completed")
        Me.Close()
    End Sub


End Class
