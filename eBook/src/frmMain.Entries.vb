' Keeps the form's controls and the DataStore tables in step, and rebuilds the e-book preview and
' export when settings change. Per-entry settings live in the row of one table whose key column
' equals _currentEntry; a few global settings live in row 0 of a second table. Most option
' handlers reset or move _currentPage and call GenerateEbook, and some first check _isBusy or
' _hasPendingChanges. Export copies folders from the desktop into a removable drive that matches
' the current entry, or into a folder the user picks, with a progress bar and the action buttons
' disabled meanwhile. ExtractDOC gets plain text from a document through a late-bound automation
' object and a temporary file.
Imports System.IO

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    'Fonctions
    Public Function GetColorBrush(ByVal cColor As Color) As Brush
        ' Returns a new SolidBrush in the requested color, or the shared stock black brush if
        ' creating it throws, so the caller may get either a fresh brush or a shared one.
        Try
            Return (New SolidBrush(cColor))
        Catch
            Return Brushes.Black
        End Try
    End Function

    Private Sub HandleBlankEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    'Selection d'une couleurd'arrière plan
    Private Sub ChooseBackColor(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBackColor.Click
        ' The dialog opens on the label's current color and its result is ignored: on cancel,
        ' Color keeps that starting value, so the label does not change, but the preview is still
        ' regenerated.
        Dim objColorPicker As New ColorDialog()
        objColorPicker.Color = lblBackColor.BackColor
        objColorPicker.ShowDialog()
        lblBackColor.BackColor = objColorPicker.Color
        GenerateEbook(True, True)
    End Sub

    Private Sub RegenerateOnToggle(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAntialias.CheckedChanged, chkPageNumbers.CheckedChanged, chkInverse.CheckedChanged
        ' No regeneration happens while _isBusy is set, so checkbox changes made during that time
        ' do not start a second generation.
        If _isBusy Then Exit Sub
        ' Changing these options sends the preview back to the first page before it is rebuilt.
        _currentPage = 1
        GenerateEbook(True, False)
    End Sub

    Private Sub RegenerateOnCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIgnoreEnters.CheckedChanged, chkRightToLeft.CheckedChanged, chkCompressPNG.CheckedChanged
        ' Same guard and page reset as RegenerateOnToggle, for a different set of checkboxes.
        If _isBusy Then Exit Sub
        _currentPage = 1
        GenerateEbook(True, False)
    End Sub

    Private Sub SaveCurrentEntry()
        ' Nothing is written when no entry has been loaded (_currentEntry empty) or when
        ' LocateRecord finds no row for it (returns -1).
        If _currentEntry <> String.Empty Then
            Dim iCurrentIndex As Integer = DataStore.LocateRecord(StringDecoder.DecodeString(411404819), StringDecoder.DecodeString(411404967), _currentEntry)
            If iCurrentIndex <> -1 Then
                ' Each control is written to a column of the entry's row, so that
                ' LoadSelectedEntry can read the same columns back into the same controls.
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404835)) = txtScreenWidth.Text
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404853)) = txtScreenHeight.Text
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404872)) = cboImageType.SelectedItem
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404888)) = chkInverse.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404908)) = chkPageNumbers.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404926)) = chkRotate90.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405197)) = chkRotate270.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405213)) = chkAntialias.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405232)) = txtBackgroundImage.Text
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405254)) = trackJPEGQuality.Value
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405272)) = chkCompressPNG.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405290)) = cboFont.SelectedItem
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405305)) = cboFontSize.SelectedItem
                ' Colors are stored as ARGB integers, and LoadSelectedEntry turns them back into
                ' colors with Color.FromArgb.
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405064)) = lblForeColor.BackColor.ToArgb
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405080)) = lblBackColor.BackColor.ToArgb
                ' These three settings go to row 0 of the second table rather than to the entry's
                ' row, so they are shared by every entry and are overwritten whichever entry is
                ' saved.
                DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411404998)) = chkIgnoreEnters.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411405026)) = chkRightToLeft.Checked
                DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411405044)) = cboEncoding.SelectedItem
                ' Val reads the leading number in the text and stops at the first character that
                ' does not fit: "12abc" is stored as 12 and "abc" as 0.
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405096)) = Val(MarginTopTextBox.Text)
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405112)) = Val(MarginBottomTextBox.Text)
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405131)) = Val(MarginLeftTextBox.Text)
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405148)) = Val(MarginRightTextBox.Text)
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411405166)) = cboPagesPerFolder.SelectedItem
                DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentIndex).Item(StringDecoder.DecodeString(411404419)) = cboEmergencyMode.SelectedItem
            End If
        End If
    End Sub

    ''' <summary>
    ''' Selects the first item equal to strValue, or the first item if none matches; an empty combo
    ''' box is left as it is.
    ''' </summary>
    Private Sub SelectComboItem(ByVal cboCombo As ComboBox, ByVal strValue As String)
        Dim i As Integer

        If cboCombo.Items.Count = 0 Then
            Exit Sub
        End If

        For i = 0 To cboCombo.Items.Count - 1
            ' Each item is compared with the string by late-bound equality. With items "8", "10"
            ' and "12", the value "10" selects index 1, and "11" falls through to index 0.
            If cboCombo.Items(i) = strValue Then
                cboCombo.SelectedIndex = i
                Exit Sub
            End If
        Next
        cboCombo.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Reverses SaveCurrentEntry: it reads the selected entry's row, plus row 0 of the shared
    ''' table, back into the controls.
    ''' </summary>
    Private Sub LoadSelectedEntry()
        If Not cboMP3Player.SelectedItem Is Nothing Then

            ' _currentEntry is set before the lookup, so a later SaveCurrentEntry targets this
            ' entry even if no row is found now; in that case it finds no row either and writes
            ' nothing.
            _currentEntry = cboMP3Player.SelectedItem
            Dim iCurrentLine As Integer = DataStore.LocateRecord(StringDecoder.DecodeString(411404819), StringDecoder.DecodeString(411404967), _currentEntry)
            If iCurrentLine <> -1 Then
                txtScreenWidth.Text = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404835))
                txtScreenHeight.Text = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404853))
                ' A stored value that is not in the list selects the combo's first item, through
                ' SelectComboItem.
                SelectComboItem(cboImageType, DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404872)))
                chkInverse.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404888))
                chkPageNumbers.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404908))
                chkRotate90.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404926))
                chkRotate270.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405197))
                chkAntialias.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405213))
                txtBackgroundImage.Text = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405232))
                ' A TrackBar throws when Value is set outside its Minimum to Maximum range, so the
                ' stored quality must lie within that range.
                trackJPEGQuality.Value = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405254))
                ' The label is set here as well as in UpdateTrackLabel, because ValueChanged does
                ' not fire when the stored value equals the current one.
                lblJPEGQuality.Text = trackJPEGQuality.Value & StringDecoder.DecodeString(411404038)
                chkCompressPNG.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405272))
                SelectComboItem(cboFont, DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405290)))
                SelectComboItem(cboFontSize, DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405305)))
                lblForeColor.BackColor = System.Drawing.Color.FromArgb(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405064)))
                lblBackColor.BackColor = System.Drawing.Color.FromArgb(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405080)))
                ' The track bar shows the foreground color's red channel inverted: red 0 gives
                ' 255, red 55 gives 200, and red 255 gives 0.
                ForeColorTrackBar.Value = 255 - lblForeColor.BackColor.R
                chkIgnoreEnters.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411404998))
                chkRightToLeft.Checked = DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411405026))
                SelectComboItem(cboEncoding, DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411405044)))
                ' Val followed by assignment to Text normalizes the stored margin, so a stored "
                ' 7" is shown as "7".
                MarginTopTextBox.Text = Val(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405096)))
                MarginBottomTextBox.Text = Val(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405112)))
                MarginLeftTextBox.Text = Val(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405131)))
                MarginRightTextBox.Text = Val(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405148)))
                SelectComboItem(cboPagesPerFolder, DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411405166)))
                SelectComboItem(cboEmergencyMode, DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iCurrentLine).Item(StringDecoder.DecodeString(411404419)))
            End If
        End If
    End Sub

    Private Sub BrowseBackgroundImage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseBackground.Click
        Dim objFileDialog As New OpenFileDialog()
        objFileDialog.CheckFileExists = True
        objFileDialog.Filter = StringDecoder.DecodeString(411404046)
        ' With no background image yet, the dialog starts in the application's base directory;
        ' otherwise it starts from the current text.
        If txtBackgroundImage.Text = String.Empty Then
            objFileDialog.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
        Else
            objFileDialog.InitialDirectory = txtBackgroundImage.Text
        End If
        objFileDialog.ShowDialog()
        ' A fresh dialog has an empty FileName, so a cancelled dialog leaves the text unchanged
        ' and skips regeneration.
        If objFileDialog.FileName <> String.Empty Then
            txtBackgroundImage.Text = objFileDialog.FileName
            GenerateEbook(True, True)
        End If
    End Sub

    Private Sub RegenerateIfPending(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginTopTextBox.Leave, MarginBottomTextBox.Leave, MarginLeftTextBox.Leave, MarginRightTextBox.Leave
        ' Only a margin box that was edited since the flag was set causes a rebuild when focus
        ' leaves; this handler does not reset the flag.
        If _hasPendingChanges Then
            GenerateEbook(True, True)
        End If
    End Sub

    Private Sub OpenURL(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblURL.Click
        ' RunProgram gets a fixed prefix followed by AppStrings.URLText.
        RunProgram(StringDecoder.DecodeString(411403396) & AppStrings.URLText)
    End Sub

    Private Sub OnHelpKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 runs a fixed file in the application's base directory, and only when that file
        ' exists.
        If e.KeyCode = Keys.F1 AndAlso File.Exists(AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411403410)) Then
            RunProgram(AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411403410))
        End If
    End Sub

    ''' <summary>
    ''' Copies every file in strSource into strDestination, then recurses into each subdirectory.
    ''' The same joining string is used both to cut each name from its full path and to build target
    ''' paths.
    ''' </summary>
    Private Sub CopyDirectoryTree(ByVal strSource As String, ByVal strDestination As String, ByVal bOverwrite As Boolean)
        ' The source is listed before the destination is created, so a missing source throws
        ' before anything is created.
        Dim arrFiles() As String = Directory.GetFiles(strSource)
        If Not Directory.Exists(strDestination) Then
            Directory.CreateDirectory(strDestination)
        End If
        Dim strItem, strName As String
        For Each strItem In arrFiles
            ' The name is everything after the last occurrence of the joining string in the full
            ' path.
            strName = strItem.Substring(strItem.LastIndexOf(StringDecoder.DecodeString(411403960)) + 1)
            ' With bOverwrite false, File.Copy throws if the target file already exists; every
            ' caller in this file passes True.
            File.Copy(strItem, strDestination & StringDecoder.DecodeString(411403960) & strName, bOverwrite)
            ' The bar advances once per file copied, at every level of recursion, and stays full
            ' when there are more files than its maximum.
            ProgressBar.Value = Math.Min(ProgressBar.Value + 1, ProgressBar.Maximum)
            ' DoEvents lets the form repaint the progress bar and handle input during long copies,
            ' so other controls can still fire; ExportEbookWithProgress disables the action
            ' buttons for that reason.
            Application.DoEvents()
        Next
        For Each strItem In Directory.GetDirectories(strSource)
            strName = strItem.Substring(strItem.LastIndexOf(StringDecoder.DecodeString(411403960)) + 1)
            If Not Directory.Exists(strDestination & StringDecoder.DecodeString(411403960) & strName) Then
                Directory.CreateDirectory(strDestination & StringDecoder.DecodeString(411403960) & strName)
            End If
            ' Recursion goes depth-first, so the progress bar keeps counting through every nested
            ' folder.
            CopyDirectoryTree(strItem, strDestination & StringDecoder.DecodeString(411403960) & strName, bOverwrite)
        Next
    End Sub

    ''' <summary>
    ''' Returns the target path of the first removable drive that ResolveDrivePath accepts, or an
    ''' empty string when none qualifies.
    ''' </summary>
    Private Function FindRemovableDrive() As String
        For Each objDrive As DriveInfo In My.Computer.FileSystem.Drives
            If objDrive.DriveType = DriveType.Removable Then
                Dim strPath As String = ResolveDrivePath(objDrive.Name)
                If strPath <> String.Empty Then
                    Return strPath
                End If
            End If
        Next
        Return String.Empty
    End Function

    Private Function ResolveDrivePath(ByVal strDrive As String) As String
        ' Two specific drive names, compared in lower case, are always rejected.
        If strDrive.ToLower = StringDecoder.DecodeString(411403427) Or strDrive.ToLower = StringDecoder.DecodeString(411403437) Then
            Return String.Empty
        Else
            ' A drive qualifies for the selected entry only if a file named in one column and a
            ' directory named in another both exist under the drive's root.
            Dim iLine As Integer = DataStore.LocateRecord(StringDecoder.DecodeString(411404819), StringDecoder.DecodeString(411404967), cboMP3Player.SelectedItem)
            If iLine = -1 Then
                Return String.Empty
            ElseIf Not File.Exists(strDrive & DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iLine).Item(StringDecoder.DecodeString(411404456))) Then
                Return String.Empty
            ElseIf Not Directory.Exists(strDrive & DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iLine).Item(StringDecoder.DecodeString(411404439))) Then
                Return String.Empty
            Else
                ' An accepted drive is returned with a fixed suffix appended.
                Return strDrive & StringDecoder.DecodeString(411403447)
            End If
        End If
    End Function

    Private Sub ExportEbookWithProgress(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyToPlayer.Click
        ' With no row for the selected entry, the user hears a beep and nothing else happens.
        Dim iLine As Integer = DataStore.LocateRecord(StringDecoder.DecodeString(411404819), StringDecoder.DecodeString(411404967), cboMP3Player.SelectedItem)
        If iLine = -1 Then
            Beep()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The buttons that could start another open, convert, copy or edit stay disabled until the
        ' copy finishes, because DoEvents in CopyDirectoryTree still lets clicks through.
        cmdOpen.Enabled = False
        cmdConvert.Enabled = False
        cmdCopyToPlayer.Enabled = False
        cmdEditDocument.Enabled = False
        lblURL.Visible = False
        ProgressBar.Minimum = 0
        ' The bar's range comes from _savedPageCount, not from a count of the files to be copied.
        ProgressBar.Maximum = _savedPageCount
        ProgressBar.Value = 0
        ProgressBar.Visible = True
        Application.DoEvents()
        ' If either of the entry's drive-check columns is empty, no drive can be matched, so the
        ' user picks a folder; otherwise a matching drive is tried first.
        If DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iLine).Item(StringDecoder.DecodeString(411404439)) = String.Empty Or DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(iLine).Item(StringDecoder.DecodeString(411404456)) = String.Empty Then
            CopyToSelectedFolder()
        Else
            CopyToDriveOrDesktop()
        End If
        cmdOpen.Enabled = True
        cmdConvert.Enabled = True
        cmdCopyToPlayer.Enabled = True
        cmdEditDocument.Enabled = True
        lblURL.Visible = True
        ProgressBar.Visible = False
        Me.Cursor = Cursors.Default
        ' The closing beep sounds however the copy ended, including when the user cancelled a
        ' dialog.
        Beep()
    End Sub

    Private Sub CopyToSelectedFolder()
        ' If the dialog is cancelled, SelectedPath stays empty and nothing is copied.
        Dim objFolderBrowser As New FolderBrowserDialog() With {.RootFolder = Environment.SpecialFolder.MyComputer, .ShowNewFolderButton = False}
        objFolderBrowser.ShowDialog()
        Dim strTarget As String = objFolderBrowser.SelectedPath
        If strTarget <> String.Empty Then
            ' The folder name comes from _currentPath: the part after the last joining string,
            ' then cut before the last occurrence of a second marker. For a trailing name of 10
            ' characters with the marker at position 6, the first 5 characters are kept.
            Dim iPos As Integer = InStrRev(_currentPath, StringDecoder.DecodeString(411403960))
            Dim strFolder As String
            If iPos > 0 Then
                strFolder = Mid(_currentPath, iPos + 1)
            Else
                strFolder = _currentPath
            End If
            iPos = InStrRev(strFolder, StringDecoder.DecodeString(411402572))
            If iPos > 0 Then
                strFolder = Mid(strFolder, 1, iPos - 1)
            End If
            ' A joining string is added at the end of the target when it is missing, so strTarget
            ' & strFolder forms a valid path.
            If Strings.Right(strTarget, 1) <> StringDecoder.DecodeString(411403960) Then
                strTarget &= StringDecoder.DecodeString(411403960)
            End If
            ' For one particular entry, when pages are split across folders, every folder listed
            ' in _copyFolderNames is copied instead of the single folder, and Exit Sub skips the
            ' single-folder copy.
            If cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) And Not (cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem) Then
                ' The loop runs from 0 through _copyFolderCount inclusive, so _copyFolderNames must
                ' hold _copyFolderCount + 1 names.
                For iPos = 0 To _copyFolderCount
                    CopyDirectoryTree(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & _copyFolderNames(iPos), strTarget & _copyFolderNames(iPos), True)
                Next
                Exit Sub
            End If
            CopyDirectoryTree(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & strFolder, strTarget & strFolder, True)
        End If
    End Sub

    Private Sub CopyToDriveOrDesktop()
        Dim strTarget As String = FindRemovableDrive()
        ' AndAlso means the question is asked only when no drive was found; Yes falls back to
        ' picking a folder.
        If strTarget = String.Empty AndAlso MsgBox(StringDecoder.DecodeString(411403459), MsgBoxStyle.YesNo, StringDecoder.DecodeString(411403292)) = MsgBoxResult.Yes Then
            CopyToSelectedFolder()
            Exit Sub
        End If
        ' Answering No leaves strTarget empty, so nothing is copied.
        If strTarget = String.Empty Then Exit Sub
        Dim iPos As Integer
        If cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) And Not (cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem) Then
            For iPos = 0 To _copyFolderCount
                ' The drive path has no trailing joining string here, unlike the target in
                ' CopyToSelectedFolder, so one is inserted before each folder name.
                CopyDirectoryTree(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & _copyFolderNames(iPos), strTarget & StringDecoder.DecodeString(411403960) & _copyFolderNames(iPos), True)
            Next
            Exit Sub
        End If
        ' The folder name is derived the same way as in CopyToSelectedFolder.
        iPos = InStrRev(_currentPath, StringDecoder.DecodeString(411403960))
        Dim strFolder As String
        If iPos > 0 Then
            strFolder = Mid(_currentPath, iPos + 1)
        Else
            strFolder = _currentPath
        End If
        iPos = InStrRev(strFolder, StringDecoder.DecodeString(411402572))
        If iPos > 0 Then
            strFolder = Mid(strFolder, 1, iPos - 1)
        End If
        CopyDirectoryTree(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & strFolder, strTarget & StringDecoder.DecodeString(411403960) & strFolder, True)
    End Sub

    Private Sub PopulateEntryList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboMP3Maker.SelectedIndexChanged
        ' Rebuilds the entry list each time the maker selection changes, so the previous selection
        ' is lost.
        cboMP3Player.Items.Clear()
        Dim i As Integer
        ' Only entries whose column matches the cboMP3Maker selection are listed.
        For i = 0 To DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows.Count - 1
            If DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(i).Item(StringDecoder.DecodeString(411404983)) = cboMP3Maker.SelectedItem Then
                cboMP3Player.Items.Add(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(i).Item(StringDecoder.DecodeString(411404967)))
            End If
        Next
        ' The loop does not stop at a match, so if several items equal the saved name in row 0,
        ' the last one is selected.
        For i = 0 To cboMP3Player.Items.Count - 1
            If cboMP3Player.Items(i) = DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0).Item(StringDecoder.DecodeString(411404967)) Then
                cboMP3Player.SelectedIndex = i
            End If
        Next
        ' When the saved name is not listed, the first entry is selected; an empty list is left
        ' with no selection.
        If cboMP3Player.SelectedIndex = -1 AndAlso cboMP3Player.Items.Count > 0 Then
            cboMP3Player.SelectedIndex = 0
        End If
    End Sub

    Private Sub RegenerateOnQualityKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles trackJPEGQuality.KeyDown
        ' Quality changes are rebuilt on a key press or a mouse release, not on ValueChanged, so
        ' dragging the slider does not rebuild at every step.
        GenerateEbook(True, True)
    End Sub

    Private Sub RegenerateOnQualityMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles trackJPEGQuality.MouseUp
        GenerateEbook(True, True)
    End Sub

    Private Sub UpdateTrackLabel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles trackJPEGQuality.ValueChanged
        ' Only the label follows every change of value; the rebuild happens in the key and mouse
        ' handlers.
        lblJPEGQuality.Text = trackJPEGQuality.Value & StringDecoder.DecodeString(411404038)
    End Sub

    Private Sub DeleteSelectedEntry(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetTemplateToolStripMenuItem.Click
        Dim cLine As Integer
        ' Every row matching both the maker text and the entry text is deleted, and the store is
        ' saved after each deletion.
        For cLine = 0 To DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows.Count - 1
            If DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(cLine).Item(StringDecoder.DecodeString(411404983)) = cboMP3Maker.Text Then
                If DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(cLine).Item(StringDecoder.DecodeString(411404967)) = cboMP3Player.Text Then
                    DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(cLine).Delete()
                    DataStore.UpdateLocalDB()
                End If
            End If
        Next

        ' The controls are reloaded from whatever row LocateRecord now finds for the
        ' still-selected entry name.
        LoadSelectedEntry()
    End Sub

    Private Sub ClearAllEntries(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetAllTemplatesToolStripMenuItem.Click
        ' Every entry row is removed and the change saved; the shared settings table is left
        ' untouched.
        DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows.Clear()
        DataStore.UpdateLocalDB()
        LoadSelectedEntry()
    End Sub

    ''' <summary>
    ''' Returns the document's text, or an empty string if automation throws at any step or no
    ''' temporary text file is produced.
    ''' </summary>
    Public Function ExtractDOC(ByVal strPath As String) As String
        Dim strText As String
        Dim objWord As Object = Nothing
        Try
            ' The object is created by a ProgID and used through late binding, so every call on it
            ' is resolved at run time.
            objWord = CreateObject(StringDecoder.DecodeString(411406020))
            objWord.Visible = False
            Dim objDoc As Object = objWord.Documents.Open(strPath, , True, , , , , , , , , False)
            ' The document is saved under a fixed file name in the temp folder, which is read back
            ' below.
            objDoc.SaveAs(Path.GetTempPath & StringDecoder.DecodeString(411403367), 7, , , , , , , , , , 65001)
            ' For one export format, the automation object is made visible and the opened document
            ' is saved again before closing.
            If _exportFormat = StringDecoder.DecodeString(411403381) Then
                objWord.Visible = True
                objDoc.Save()
            End If
            objDoc.Close(False)
            objWord.Quit()
        Catch ex As Exception
            ' A word processor that started is closed again, with no changes saved.
            If objWord IsNot Nothing Then objWord.Quit(False)
            Return String.Empty
        End Try
        ' A garbage collection is forced after the automation object has been told to quit.
        System.GC.Collect()


        ' The result depends only on whether the temporary file exists; it is deleted after
        ' reading, so the next call cannot read stale text.
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411403367)) Then
            strText = ReadTextFile(Path.GetTempPath & StringDecoder.DecodeString(411403367))
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411403367))
            Return strText
        Else
            Return String.Empty
        End If
    End Function

    Private Sub RereadOnEncodingChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboEncoding.SelectedIndexChanged
        If cmdCopyToPlayer.Visible Then
            ' Regenerates only while the send button is visible and nothing is busy, clearing
            ' DocumentText and restarting at page 1.
            If Not _isBusy Then
                AppStrings.DocumentText = String.Empty
                _currentPage = 1
                GenerateEbook(True, False)
            End If
        End If
    End Sub


    Private Sub MarkScreenSizeEdited(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScreenHeight.TextChanged, txtScreenWidth.TextChanged
        ' Setting the text from code, as LoadSelectedEntry does, also fires TextChanged, so
        ' loading an entry sets this flag too.
        _screenSizeEdited = True
    End Sub

    Private Sub MarkSettingsClicked(ByVal sender As Object, ByVal e As System.EventArgs)
        _screenSizeEdited = True
    End Sub


    ''' <summary>
    ''' Opens the document's text in frmEdit, which copies it back on closing, then draws the
    ''' current page again.
    ''' </summary>
    Private Sub EditDocument(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEditDocument.Click
        frmEdit.DocumentTextBox.Text = AppStrings.DocumentText
        frmEdit.ShowDialog()
        GenerateEbook(True, True)
    End Sub

    ''' <summary>
    ''' The hand cursors on the preview turn its page: back one, not below the first, or on one,
    ''' where GenerateEbook clamps a page past the end.
    ''' </summary>
    Private Sub TurnPreviewPage(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picUp.Click, DownPictureBox.Click
        If sender Is picUp Then
            _currentPage = Math.Max(1, _currentPage - 1)
        Else
            _currentPage += 1
        End If
        GenerateEbook(True, True)
    End Sub

    Private Sub MarkPendingChanges(ByVal sender As Object, ByVal e As System.EventArgs) Handles MarginTopTextBox.TextChanged, MarginBottomTextBox.TextChanged, MarginLeftTextBox.TextChanged, MarginRightTextBox.TextChanged
        ' Pairs with RegenerateIfPending: edits only set the flag, and a single rebuild follows
        ' when focus leaves a margin box.
        _hasPendingChanges = True
    End Sub

End Class
