' Renders the text of the file at _currentPath into fixed-size page images, to preview one page in
' picPreview or to save every page as an image under a folder on the desktop. The text is loaded
' once into AppStrings.DocumentText by a reader chosen from the file's extension. It is then
' walked one character at a time: characters collect into lineText, a line is drawn when it ends
' or would overflow the margins, and a page closes when lines run out, a marker is met or the text
' ends. Each closed page is shown, encoded to a temp file to report its size and, outside preview,
' saved into a batch folder. _copyFolderNames, _copyFolderCount and _savedPageCount are reset and
' filled by each non-preview run. The form's controls are disabled for that run and re-enabled at
' the Finish label.
Imports System.IO
Imports System.Drawing.Imaging

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Preview stops after the first closed page, unless DrawOnePage is set. DrawOnePage renders
    ''' pages until rp reaches _currentPage, displays that page and jumps to Finish. If the text
    ''' ends first, _currentPage is clamped to the last page number. Nothing at all happens when
    ''' _currentPath does not name an existing file.
    ''' </summary>
    Public Sub GenerateEbook(ByVal Preview As Boolean, Optional ByVal DrawOnePage As Boolean = False)
        Dim markerText As String
        ' charPos is a 1-based index into AppStrings.DocumentText, which matches Mid, InStr and
        ' Len, so all position arithmetic below assumes a first character at 1.
        Dim charPos As Integer = 1
        ' lineNo is the 1-based slot of the next line on the current page. It is reset to 1 each
        ' time a page closes.
        Dim lineNo As Integer = 1
        ' pg and rp are both raised once per closed page and never reset within a run. pg numbers
        ' saved files and batch folders, while rp is the printed page number and the value
        ' compared with _currentPage.
        Dim pg As Integer = 0
        Dim rp As Integer = 0
        Dim lineText As String = String.Empty
        Dim blankLineAfter As Boolean
        Dim textFont As Font
        Dim lineBreak As Boolean
        Dim spacePos As Integer, markerEnd As Integer
        Dim topMargin As Integer = 8
        Dim leftMargin As Integer = 8
        Dim rightMargin As Integer = 8
        Dim bottomMargin As Integer = 8
        Dim ScreenX As Integer, ScreenY As Integer
        Dim baseName As String
        Dim textBrush As Brush
        Dim bgColor As Color
        Dim imgFormat As ImageFormat
        ' maxLines is how many lines fit between the top and bottom margins.
        Dim idx As Integer, maxLines As Integer
        ' folderPageCount starts at 0, so the first page in the first batch folder makes it 1.
        Dim folderPageCount As Integer
        Dim FolderName As String = String.Empty
        Dim fileExtension As String = String.Empty
        Dim pageBreak As Boolean = False
        ' When pendingImage is set, the next pass forces a page break, and the page that closes is
        ' cleared and filled with the picture at imagePath instead of text.
        Dim pendingImage As Boolean
        ' atPageStart starts False, so a start marker at the top of the document relies on the
        ' charPos > 2 test instead.
        Dim atPageStart As Boolean
        Dim imagePath As String
        If File.Exists(_currentPath) Then
            ' Both flags are cleared before rendering begins, so a run counts as having applied
            ' the current settings.
            _screenSizeEdited = False
            _hasPendingChanges = False
            ' The wait cursor is skipped for single-page redraws, but Finish restores the default
            ' cursor in every case.
            If DrawOnePage = False Then Me.Cursor = Cursors.WaitCursor
            If Preview = False Then
                ' The loop rereads checkboxes and combo boxes on every page, and
                ' Application.DoEvents lets input through mid-run, so these groups are locked
                ' until Finish re-enables them.
                Me.cmdOpen.Enabled = False
                Me.GroupImage.Enabled = False
                Me.groupBackground.Enabled = False
                Me.GroupFont.Enabled = False
                Me.groupColors.Enabled = False
                Me.GroupPage.Enabled = False
                Me.EmergencyGroupBox.Enabled = False
                Me.GroupReturns.Enabled = False
                Me.GroupOrientation.Enabled = False
                Me.groupMargins.Enabled = False
                Me.chkAntialias.Enabled = False
                Me.lblURL.Visible = False
            End If
            If Preview = False Then
                ' -1 means no folder recorded yet; the first += 1 makes index 0, matching the
                ' one-slot array created next.
                _copyFolderCount = -1
                _copyFolderNames = New String(0) {}
                _savedPageCount = 0
            End If
            If Preview = False Then
                ' The button caption is swapped for the run and set back to
                ' AppStrings.ConvertButtonText at Finish.
                Me.cmdConvert.Text = StringDecoder.DecodeString(411403948)
                Me.ProgressBar.Visible = True
            End If
            ' When _needsFileReload is set, the per-folder choice is forced to the list's last
            ' entry before any folder logic reads it.
            If _needsFileReload = True Then Me.cboPagesPerFolder.SelectedIndex = Me.cboPagesPerFolder.Items.Count - 1
            ' baseName becomes the part after the last separator string. fileExtension takes what
            ' follows the last second delimiter and picks the reader below, and baseName keeps only
            ' what precedes it.
            idx = InStrRev(_currentPath, StringDecoder.DecodeString(411403960))
            If idx > 0 Then
                baseName = Mid(_currentPath, idx + 1)
            Else
                baseName = _currentPath
            End If
            ' With no second delimiter in the name, fileExtension stays empty and the Case Else
            ' reader below is used.
            idx = InStrRev(baseName, StringDecoder.DecodeString(411402572))
            If idx > 0 Then
                fileExtension = Mid(baseName, idx + 1)
                baseName = Mid(baseName, 1, idx - 1)
            End If
            ' No parent folder is made when the cboMP3Player choice puts batch folders beside it
            ' rather than inside it.
            If Preview = False AndAlso (Not Me.cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) Or (Me.cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) And Me.cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem)) Then
                If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName) = False Then
                    Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName)
                End If
            End If
            ' The bitmap is always saved at the same pixel size; only the layout turns. With
            ' txtScreenHeight = 600 and txtScreenWidth = 800, an unrotated page is 800 wide by 600
            ' high. A rotated page is laid out 600 by 800, and RotateFlip then turns it back to 800
            ' by 600.
            If Me.chkRotate90.Checked = True Or Me.chkRotate270.Checked = True Then
                ScreenX = CInt(Me.txtScreenHeight.Text)
                ScreenY = CInt(Me.txtScreenWidth.Text)
            Else
                ScreenX = CInt(Me.txtScreenWidth.Text)
                ScreenY = CInt(Me.txtScreenHeight.Text)
            End If
            ' chkInverse swaps the roles of the two colour labels: the page is cleared to the text
            ' colour and text is drawn in the background colour.
            If Me.chkInverse.Checked = False Then
                bgColor = Me.lblBackColor.BackColor
                textBrush = GetColorBrush(Me.lblForeColor.BackColor)
            Else
                bgColor = Me.lblForeColor.BackColor
                textBrush = GetColorBrush(Me.lblBackColor.BackColor)
            End If
            Dim pageBitmap As Bitmap
            Dim gr As Graphics
            Dim lineHeight As Integer
            ' If the selection matches none of the three cases, imgFormat stays Nothing.
            Select Case Me.cboImageType.SelectedItem
                Case StringDecoder.DecodeString(411404292)
                    imgFormat = ImageFormat.Jpeg
                Case StringDecoder.DecodeString(411402892)
                    imgFormat = ImageFormat.Bmp
                Case StringDecoder.DecodeString(411402902)
                    imgFormat = ImageFormat.Png
            End Select
            ' Val turns non-numeric text into 0, while CInt on the screen size throws on it.
            topMargin = CInt(Val(Me.MarginTopTextBox.Text))
            leftMargin = CInt(Val(Me.MarginLeftTextBox.Text))
            rightMargin = CInt(Val(Me.MarginRightTextBox.Text))
            bottomMargin = CInt(Val(Me.MarginBottomTextBox.Text))
            ' Format16bppRgb565 stores each pixel in 16 bits, with 5 bits of red, 6 of green and 5
            ' of blue, so chosen colours are reduced to that precision.
            pageBitmap = New Bitmap(ScreenX, ScreenY, Imaging.PixelFormat.Format16bppRgb565)
            gr = Graphics.FromImage(pageBitmap)
            ' The same hint choice is repeated for each fresh bitmap made after a rotated page, so
            ' the two blocks must stay in step.
            If Me.chkAntialias.Checked = True Then
                gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Else
                gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            End If
            Dim Style As FontStyle
            ' Or evaluates both tests. An empty list or no selection falls back to a fixed font
            ' name, which is also used for page numbers.
            If Me.cboFont.SelectedIndex = -1 Or Me.cboFont.Items.Count = 0 Then
                Style = PickFontStyle(StringDecoder.DecodeString(411404302))
                textFont = New System.Drawing.Font(StringDecoder.DecodeString(411404302), CSng(Me.cboFontSize.SelectedItem), Style)
            Else
                Style = PickFontStyle(Me.cboFont.SelectedItem.ToString)
                textFont = New System.Drawing.Font(Me.cboFont.SelectedItem.ToString, CSng(Me.cboFontSize.SelectedItem), Style)
            End If
            ' lineHeight is measured once from a sample string and only sizes maxLines; drawing
            ' spaces lines by textFont.Height instead.
            lineHeight = CInt(gr.MeasureString(StringDecoder.DecodeString(411403992), textFont).Height)
            ' Fix truncates: ScreenY 600, margins 8 and 8 and lineHeight 19 give 584 / 19 = 30.7,
            ' so 30 lines.
            maxLines = CInt(Fix((ScreenY - topMargin - bottomMargin) / lineHeight))
            gr.Clear(bgColor)
            ' AppStrings.DocumentText acts as a cache across calls: once filled, later previews
            ' and conversions skip reading. A reader that returns an empty string leaves it empty,
            ' so the next call reads the file again.
            If AppStrings.DocumentText = String.Empty Then
                If _needsFileReload = False Then
                    Select Case fileExtension.ToUpper
                        Case StringDecoder.DecodeString(411402580)
                            AppStrings.DocumentText = ReadTextFile(_currentPath)
                        Case StringDecoder.DecodeString(411402590), StringDecoder.DecodeString(411402600)
                            AppStrings.DocumentText = ReadTextFile(_currentPath)
                            AppStrings.DocumentText = System.Web.HttpUtility.HtmlDecode(AppStrings.DocumentText)
                            AppStrings.DocumentText = StripHTML(AppStrings.DocumentText)
                        Case StringDecoder.DecodeString(411402621)
                            AppStrings.DocumentText = ExtractBookText(_currentPath)
                            AppStrings.DocumentText = System.Web.HttpUtility.HtmlDecode(AppStrings.DocumentText)
                            AppStrings.DocumentText = StripHTML(AppStrings.DocumentText)
                        Case StringDecoder.DecodeString(411403911)
                            AppStrings.DocumentText = ExtractTextViaEnvironmentTool(_currentPath)
                            AppStrings.DocumentText = System.Web.HttpUtility.HtmlDecode(AppStrings.DocumentText)
                            AppStrings.DocumentText = StripHTML(AppStrings.DocumentText)
                        Case StringDecoder.DecodeString(411402611)
                            AppStrings.DocumentText = ConvertToText(_currentPath)
                        ' When _wordInstalled is off, the cache stays empty and no page is
                        ' produced.
                        Case StringDecoder.DecodeString(411403921)
                            If _wordInstalled = True Then
                                AppStrings.DocumentText = ExtractDOC(_currentPath)
                            End If
                        Case StringDecoder.DecodeString(411404000)
                            If _wordInstalled = True Then
                                AppStrings.DocumentText = ExtractDOC(_currentPath)
                            End If
                        Case Else
                            AppStrings.DocumentText = ReadTextFile(_currentPath)
                    End Select
                Else
                    ' With _needsFileReload set, the file is read whole with the system default
                    ' encoding and no markup processing, whatever its extension.
                    AppStrings.DocumentText = My.Computer.FileSystem.ReadAllText(_currentPath, System.Text.Encoding.Default)
                End If
            End If
            Dim upperText As String
            If AppStrings.DocumentText <> String.Empty Then
                ' upperText is made once per run for the case-insensitive marker test inside the
                ' loop.
                upperText = AppStrings.DocumentText.ToUpper
                ' The bar's maximum is the text length, and each closed page sets its value to
                ' charPos - 1, which reaches the maximum at the last page.
                Me.ProgressBar.Maximum = AppStrings.DocumentText.Length
                If Preview = False AndAlso Not Me.cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem Then
                    ' The first batch folder name is a fixed prefix followed by the
                    ' pages-per-folder count, formatted like page numbers.
                    FolderName = StringDecoder.DecodeString(411404011) & Format(CInt(Me.cboPagesPerFolder.SelectedItem), StringDecoder.DecodeString(411404023))
                    ' One layout joins baseName and FolderName into a folder beside baseName's
                    ' folder, the other nests FolderName inside baseName's folder. Only the first
                    ' records names in _copyFolderNames.
                    If Me.cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) Then
                        If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & FolderName) = False Then
                            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & FolderName)
                        End If
                        If Preview = False Then
                            _copyFolderCount += 1
                            ReDim Preserve _copyFolderNames(_copyFolderCount)
                            _copyFolderNames(_copyFolderCount) = baseName & StringDecoder.DecodeString(411404588) & FolderName
                        End If
                    Else
                        If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & FolderName) = False Then
                            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & FolderName)
                        End If
                    End If
                End If
                ' Each pass does one of four things: handles a marker, consumes one character,
                ' breaks a line, or closes a page. The loop ends once charPos passes the last
                ' character.
                Do
                    ' Both flags describe only the current pass, while pageBreak persists until a
                    ' page actually closes.
                    lineBreak = False
                    blankLineAfter = False
                    If pendingImage = True Then
                        pageBreak = True
                        lineBreak = True
                    End If
                    ' A start marker that is not at the top of a page only ends the current page and
                    ' is left unconsumed. The next pass then meets it again with atPageStart set,
                    ' reads the text up to the end marker into markerText, and skips the end marker
                    ' plus at most one of each of the two following characters.
                    If String.Equals(Mid(AppStrings.DocumentText, charPos, 2), StringDecoder.DecodeString(411403778)) And _needsFileReload = True Then
                        If pageBreak = False And charPos > 2 And atPageStart = False Then
                            pageBreak = True
                            lineBreak = True
                        Else
                            atPageStart = False
                            ' The end marker is searched for from charPos, so the start marker's
                            ' own characters are included in the search.
                            markerEnd = InStr(charPos, AppStrings.DocumentText, StringDecoder.DecodeString(411403787))
                            If markerEnd > 0 Then
                                ' Both markers are 2 characters long. A start marker at charPos 1
                                ' with its end marker at 12 gives markerText from position 3 with
                                ' length 12 - 1 - 2 = 9, and charPos then becomes 14.
                                markerText = Mid(AppStrings.DocumentText, charPos + 2, markerEnd - charPos - 2)
                                charPos = markerEnd + 2
                                If String.Equals(Mid(AppStrings.DocumentText, charPos, 1), StringDecoder.DecodeString(411405448)) Then charPos += 1
                                If String.Equals(Mid(AppStrings.DocumentText, charPos, 1), StringDecoder.DecodeString(411403796)) Then charPos += 1
                            End If
                            ' The clamp keeps charPos exactly one past the end, which ends the
                            ' loop and closes the last page.
                            If charPos > Len(AppStrings.DocumentText) Then charPos = Len(AppStrings.DocumentText) + 1
                        End If
                    End If
                    ' The marker is matched in the upper-cased copy, so case is ignored. This
                    ' relies on upperText keeping the same positions as the original text.
                    If String.Equals(Mid(upperText, charPos, 13), StringDecoder.DecodeString(411403804)) And _needsFileReload = False Then
                        lineBreak = True
                        charPos += 13
                        pageBreak = True
                    End If
                    ' Once a page break is pending, no character is read, so this pass only
                    ' flushes lineText and closes the page.
                    If pageBreak = False Then
                        ' charPos > 1 keeps charPos - 1 a valid start for Mid, which throws on a
                        ' start below 1. With chkIgnoreEnters checked, a doubled character, or one
                        ' after the character excluded below, ends the paragraph with a blank line
                        ' (blankLineAfter). With chkIgnoreEnters unchecked, every occurrence ends
                        ' the line. With it checked and the character alone, it becomes a single
                        ' joiner, so lines flow together.
                        If String.Equals(Mid(AppStrings.DocumentText, charPos, 1), StringDecoder.DecodeString(411405448)) AndAlso charPos > 1 Then
                            If (String.Equals(Mid(AppStrings.DocumentText, charPos - 1, 1), StringDecoder.DecodeString(411405448)) Or String.Equals(Mid(AppStrings.DocumentText, charPos - 1, 1), StringDecoder.DecodeString(411403796))) And Me.chkIgnoreEnters.Checked = True Then
                                lineBreak = True
                                blankLineAfter = True
                                charPos += 1
                            ElseIf Not Me.chkIgnoreEnters.Checked Then
                                lineBreak = True
                                charPos += 1
                            ElseIf Len(lineText) > 0 AndAlso Not String.Equals(Strings.Right(lineText, 1), StringDecoder.DecodeString(411404588)) Then
                                lineText = lineText & StringDecoder.DecodeString(411404588)
                            End If
                        End If
                        If Len(lineText) > 0 AndAlso gr.MeasureString(lineText & Mid(AppStrings.DocumentText, charPos, 1), textFont).Width > ScreenX - leftMargin - rightMargin Then
                            ' When the line would overflow, it breaks at the last joiner in
                            ' lineText. With lineText 13 characters long and its last joiner at
                            ' position 10, charPos moves back 3 so those characters are read again
                            ' on the next line, and lineText keeps its first 9. With no joiner in
                            ' lineText the line breaks mid-word, and the character just measured,
                            ' not yet consumed, starts the next line. A character too wide for an
                            ' empty line stands on it alone, so every line takes at least one
                            ' character.
                            spacePos = InStrRev(lineText, StringDecoder.DecodeString(411404588))
                            If spacePos > 0 Then
                                charPos = charPos - (Len(lineText) - spacePos)
                                lineText = Mid(lineText, 1, spacePos - 1)
                            End If
                            lineBreak = True
                        End If
                        If Not lineBreak Then
                            ' The break character and the character excluded above are never
                            ' stored in lineText. A joiner is also dropped when lineText is empty,
                            ' so no line starts with one; charPos still advances past all of
                            ' these.
                            If Mid(AppStrings.DocumentText, charPos, 1) <> StringDecoder.DecodeString(411403796) And Mid(AppStrings.DocumentText, charPos, 1) <> StringDecoder.DecodeString(411405448) AndAlso Not (lineText = String.Empty And String.Equals(Mid(AppStrings.DocumentText, charPos, 1), StringDecoder.DecodeString(411404588))) Then
                                lineText = lineText & Mid(AppStrings.DocumentText, charPos, 1)
                            End If
                            charPos += 1
                        End If
                    End If
                    ' A line is flushed on an explicit break or once the text is used up, so the
                    ' last partial line is always drawn.
                    If lineBreak = True Or charPos > Len(AppStrings.DocumentText) Then
                        ' Lines past maxLines are counted but not drawn. With _needsFileReload
                        ' set, a page closes only on a marker or at the end of the text, so text
                        ' beyond maxLines on such a page does not appear.
                        If Not lineNo > maxLines Then
                            If Me.chkRightToLeft.Checked = False Then
                                ' Line y is textFont.Height times (lineNo - 1) plus topMargin:
                                ' height 19, topMargin 8, lineNo 3 gives 46.
                                gr.DrawString(lineText, textFont, textBrush, leftMargin, (textFont.Height * (lineNo - 1) + topMargin))
                            Else
                                ' Right-aligned lines end rightMargin / 2 from the right edge:
                                ' ScreenX 600, rightMargin 8 and a width of 200 gives x = 396.
                                gr.DrawString(lineText, textFont, textBrush, CSng(ScreenX - rightMargin / 2R - gr.MeasureString(lineText, textFont).Width), (textFont.Height * (lineNo - 1) + topMargin))
                            End If
                        End If
                        ' A paragraph end leaves one empty line slot: lineNo 4 becomes 6.
                        If blankLineAfter Then
                            lineNo = lineNo + 2
                        Else
                            lineNo = lineNo + 1
                        End If
                        ' A page closes when its slots run out (only without _needsFileReload),
                        ' when the text is used up, or when a break was requested by a marker or
                        ' an image.
                        If (lineNo > maxLines And _needsFileReload = False) Or charPos > Len(AppStrings.DocumentText) Or pageBreak Then
                            pg = pg + 1
                            rp = rp + 1
                            ' The picture replaces the page's text. A tall picture is first scaled
                            ' to ScreenY high, then a wide one to ScreenX wide, keeping
                            ' proportions. For a page 800 by 600, a 1200 by 900 picture becomes
                            ' 800 by 600 at (0, 0), and a 1000 by 500 one becomes 800 by 400 drawn
                            ' at y = 100.
                            If pendingImage Then
                                pendingImage = False
                                gr.Clear(bgColor)
                                If File.Exists(imagePath) Then
                                    Dim bmp As New Bitmap(imagePath)
                                    Dim picHeight As Integer = bmp.Height
                                    Dim picWidth As Integer = bmp.Width
                                    If picHeight > ScreenY Then
                                        picWidth = ScreenY / picHeight * picWidth
                                        picHeight = ScreenY
                                    End If
                                    If picWidth > ScreenX Then
                                        picHeight = ScreenX / picWidth * picHeight
                                        picWidth = ScreenX
                                    End If
                                    gr.DrawImage(bmp, CInt((ScreenX - picWidth) / 2R), CInt((ScreenY - picHeight) / 2R), picWidth, picHeight)
                                End If
                            End If
                            If Me.chkPageNumbers.Checked = True Then
                                ' The page number uses a 7-point font at y = -1, placed at ScreenX
                                ' minus its measured width plus 5: width 20 on an 800-wide page
                                ' puts it at x = 785.
                                Using numberFont As New System.Drawing.Font(StringDecoder.DecodeString(411404302), 7, Style)
                                    gr.DrawString(rp.ToString, numberFont, textBrush, ScreenX - System.Windows.Forms.TextRenderer.MeasureText(rp.ToString, numberFont).Width + 5, -1)
                                End Using
                            End If
                            ' Rotation happens only after all drawing, so text is laid out in the
                            ' swapped ScreenX by ScreenY space and the saved image has the
                            ' configured orientation.
                            If Me.chkRotate90.Checked = True Then pageBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
                            If Me.chkRotate270.Checked = True Then pageBitmap.RotateFlip(RotateFlipType.Rotate270FlipNone)
                            ProgressBar.Value = charPos - 1
                            ' A full run shows every page as it closes, while a single-page redraw
                            ' shows only the page whose number equals _currentPage.
                            If DrawOnePage = False Or (DrawOnePage = True And _currentPage = rp) Then
                                picPreview.Visible = False
                                picPreview.Image = pageBitmap
                                picPreview.Visible = True
                                ' DoEvents lets the form repaint the new page and handle pending
                                ' events before the loop continues.
                                Application.DoEvents()
                                ' The temp file exists only to show the encoded result. JPEG and
                                ' PNG are loaded back into the picture box, so compression shows,
                                ' and its size fills lblFilesize. Example: 51,000 bytes shows as 50.
                                If File.Exists(Path.GetTempPath() & StringDecoder.DecodeString(411403824)) = True Then
                                    File.Delete(Path.GetTempPath() & StringDecoder.DecodeString(411403824))
                                End If
                                Select Case Me.cboImageType.SelectedItem
                                    Case StringDecoder.DecodeString(411404292)
                                        SaveJpeg(Path.GetTempPath() & StringDecoder.DecodeString(411403824), pageBitmap, Me.trackJPEGQuality.Value)
                                    Case StringDecoder.DecodeString(411402902)
                                        If Me.chkCompressPNG.Checked Then
                                            ' PNG compression runs a helper program from the
                                            ' application folder. If it is missing, a message is
                                            ' shown and the method jumps to Finish, so the
                                            ' controls are restored.
                                            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411403839)) = False Then
                                                MsgBox(StringDecoder.DecodeString(411403858))
                                                GoTo Finish
                                            Else
                                                If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411403885)) Then File.Delete(Path.GetTempPath() & StringDecoder.DecodeString(411403885))
                                                ' The page is written to a temp input file, the
                                                ' helper runs hidden and is waited for so its output
                                                ' exists before it is loaded, and the input file is
                                                ' then removed.
                                                pageBitmap.Save(Path.GetTempPath() & StringDecoder.DecodeString(411403885), imgFormat)
                                                Dim proc As New Process()
                                                proc.StartInfo.FileName = AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411403839)
                                                proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                                proc.StartInfo.Arguments = StringDecoder.DecodeString(411404160) & Path.GetTempPath & StringDecoder.DecodeString(411404208) & Path.GetTempPath & StringDecoder.DecodeString(411404230)
                                                proc.Start()
                                                proc.WaitForExit()
                                                File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411403885))
                                            End If
                                        Else
                                            pageBitmap.Save(Path.GetTempPath() & StringDecoder.DecodeString(411403824), imgFormat)
                                        End If
                                    Case Else
                                        pageBitmap.Save(Path.GetTempPath() & StringDecoder.DecodeString(411403824), imgFormat)
                                End Select
                                ' A failed load leaves pageBitmap displayed.
                                If Me.cboImageType.SelectedItem = StringDecoder.DecodeString(411404292) Or Me.cboImageType.SelectedItem = StringDecoder.DecodeString(411402902) Then
                                    Try
                                        picPreview.Load(Path.GetTempPath() & StringDecoder.DecodeString(411403824))
                                    Catch ex As Exception
                                    End Try
                                End If
                                ' On failure lblFilesize keeps its previous value.
                                Try
                                    Dim fileSize As Integer = FileLen(Path.GetTempPath() & StringDecoder.DecodeString(411403824))
                                    File.Delete(Path.GetTempPath() & StringDecoder.DecodeString(411403824))
                                    Me.lblFilesize.Text = Math.Round(fileSize / 1024R) & StringDecoder.DecodeString(411404246)
                                Catch
                                End Try
                            End If
                            ' Finish is reached here once the wanted page is shown, or after the
                            ' first page of a plain preview, so nothing is saved in those cases.
                            If (DrawOnePage = True And _currentPage = rp) OrElse (DrawOnePage = False And Preview) Then GoTo Finish
                            If Preview = False Then
                                ' A pending regeneration request is consumed and the loop exits
                                ' before this page is saved, which skips straight to the folder
                                ' rename and the Beep.
                                If _isRegenerationPending = True Then
                                    _isRegenerationPending = False
                                    Exit Do
                                End If
                                If Not Me.cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem Then
                                    folderPageCount += 1
                                    ' folderPageCount counts the pages in the current batch folder.
                                    ' With 50 per folder, page 51 resets folderPageCount to 1 and
                                    ' opens a folder named for pages 51 to 100, the planned end. The
                                    ' true end is written in by the rename after the loop.
                                    If folderPageCount > Me.cboPagesPerFolder.SelectedItem Then
                                        folderPageCount = 1
                                        FolderName = Format(pg, StringDecoder.DecodeString(411404023)) & StringDecoder.DecodeString(411404256) & Format(Me.cboPagesPerFolder.SelectedItem + pg - 1, StringDecoder.DecodeString(411404023))
                                        If Me.cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) Then
                                            If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & FolderName) = False Then
                                                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & FolderName)
                                            End If
                                            If Preview = False Then
                                                _copyFolderCount += 1
                                                ReDim Preserve _copyFolderNames(_copyFolderCount)
                                                _copyFolderNames(_copyFolderCount) = baseName & StringDecoder.DecodeString(411404588) & FolderName
                                            End If
                                        Else
                                            If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & FolderName) = False Then
                                                Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & FolderName)
                                            End If
                                        End If
                                    End If
                                End If
                                Dim PageFileName As String
                                ' In marker mode each page is named from the text read between the
                                ' markers, and Path.GetFileName keeps only its last path part.
                                ' Otherwise the name is baseName, the joiner and pg formatted like
                                ' folder numbers.
                                If _needsFileReload = True Then
                                    PageFileName = Path.GetFileName(markerText)
                                Else
                                    PageFileName = baseName & StringDecoder.DecodeString(411404588) & Format(pg, StringDecoder.DecodeString(411404023))
                                End If
                                Dim Extension As String = String.Empty
                                ' Each image type maps to its own extension; any other selection
                                ' leaves Extension empty.
                                If Me.cboImageType.SelectedItem = StringDecoder.DecodeString(411404292) Then
                                    Extension = StringDecoder.DecodeString(411404264)
                                End If
                                If Me.cboImageType.SelectedItem = StringDecoder.DecodeString(411402892) Then
                                    Extension = StringDecoder.DecodeString(411404274)
                                End If
                                If Me.cboImageType.SelectedItem = StringDecoder.DecodeString(411402902) Then
                                    Extension = StringDecoder.DecodeString(411404284)
                                End If
                                Dim SavePath As String
                                ' The three paths mirror the folder layouts created earlier: all
                                ' pages in baseName's folder, batch folders beside it, or batch
                                ' folders inside it.
                                If Me.cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem Then
                                    SavePath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & PageFileName & StringDecoder.DecodeString(411402572) & Extension
                                ElseIf Me.cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) Then
                                    SavePath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & FolderName & StringDecoder.DecodeString(411403960) & PageFileName & StringDecoder.DecodeString(411402572) & Extension
                                Else
                                    SavePath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & FolderName & StringDecoder.DecodeString(411403960) & PageFileName & StringDecoder.DecodeString(411402572) & Extension
                                End If
                                Select Case Me.cboImageType.SelectedItem
                                    Case StringDecoder.DecodeString(411404292)
                                        SaveJpeg(SavePath, pageBitmap, Me.trackJPEGQuality.Value)
                                    Case StringDecoder.DecodeString(411402902)
                                        If Me.chkCompressPNG.Checked Then
                                            If File.Exists(AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411403839)) = False Then
                                                MsgBox(StringDecoder.DecodeString(411403858))
                                                Exit Sub
                                            Else
                                                ' This is the same helper sequence as for the
                                                ' preview size, but the output goes to SavePath
                                                ' instead of the temp file.
                                                If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411403885)) Then File.Delete(Path.GetTempPath() & StringDecoder.DecodeString(411403885))
                                                pageBitmap.Save(Path.GetTempPath() & StringDecoder.DecodeString(411403885), imgFormat)
                                                Dim proc As New Process()
                                                proc.StartInfo.FileName = AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411403839)
                                                proc.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
                                                proc.StartInfo.Arguments = StringDecoder.DecodeString(411404160) & Path.GetTempPath & StringDecoder.DecodeString(411404208) & SavePath & StringDecoder.DecodeString(411402466)
                                                proc.Start()
                                                proc.WaitForExit()
                                                File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411403885))
                                            End If
                                        Else
                                            pageBitmap.Save(SavePath, imgFormat)
                                        End If
                                    Case Else
                                        pageBitmap.Save(SavePath, imgFormat)
                                End Select
                                ' _savedPageCount counts only pages actually written to disk
                                ' during this run.
                                _savedPageCount += 1
                            End If
                            ' RotateFlip has swapped pageBitmap's width and height, so the next page
                            ' needs a fresh bitmap in layout size, with its own Graphics and text
                            ' hint.
                            If Me.chkRotate90.Checked Or Me.chkRotate270.Checked Then
                                gr.Dispose()
                                pageBitmap = New Bitmap(ScreenX, ScreenY, Imaging.PixelFormat.Format16bppRgb565)
                                gr = Graphics.FromImage(pageBitmap)
                                If Me.chkAntialias.Checked = True Then
                                    gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.ClearTypeGridFit
                                Else
                                    gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                                End If
                            End If
                            ' A new page starts at slot 1 on a cleared background.
                            lineNo = 1
                            gr.Clear(bgColor)
                            ' atPageStart lets a start marker found right at the top of the new
                            ' page be read, instead of causing another page break.
                            atPageStart = True
                            pageBreak = False
                        End If
                        lineText = String.Empty
                    End If
                Loop While charPos <= Len(AppStrings.DocumentText)
                ' After the loop, a single-page request beyond the last page is clamped, so a
                ' later call asks for a page that exists.
                If DrawOnePage = True Then
                    If _currentPage > rp Then
                        _currentPage = rp
                    End If
                Else
                    ' The last batch folder carries a planned upper bound, so it is renamed. The
                    ' name is kept up to and including the range joiner, and the real last page is
                    ' appended: a range ending in 100 with pg = 73 ends in 73. A folder already
                    ' holding the target name is deleted with its contents first. Names without
                    ' the joiner, or already ending in the real last page, are left as they are.
                    If Not Me.cboPagesPerFolder.SelectedItem = AppStrings.AllPagesItem Then
                        Dim finalFolderName As String = FolderName
                        idx = InStr(1, finalFolderName, StringDecoder.DecodeString(411404256))
                        If idx > 0 Then
                            finalFolderName = Mid(finalFolderName, 1, idx) & Format(pg, StringDecoder.DecodeString(411404023))
                            If finalFolderName <> FolderName AndAlso Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & finalFolderName) Then
                                If Me.cboMP3Player.SelectedItem = StringDecoder.DecodeString(411403968) Then
                                    If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & finalFolderName) Then
                                        Directory.Delete(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & finalFolderName, True)
                                    End If
                                    Directory.Move(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & FolderName, Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411404588) & finalFolderName)
                                    ' The last recorded folder name is updated to match the
                                    ' rename, so _copyFolderNames lists the folders that actually
                                    ' exist.
                                    If Preview = False Then _copyFolderNames(_copyFolderCount) = baseName & StringDecoder.DecodeString(411404588) & finalFolderName
                                Else
                                    If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & finalFolderName) Then
                                        Directory.Delete(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & finalFolderName, True)
                                    End If
                                    Directory.Move(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & FolderName, Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) & StringDecoder.DecodeString(411403960) & baseName & StringDecoder.DecodeString(411403960) & finalFolderName)
                                End If
                            End If
                        End If
                    End If
                    ' The Beep is reached only by full, non-preview runs, since a preview always
                    ' jumps to Finish when its first page closes.
                    Beep()
                End If
            End If
' Finish is reached by the GoTo jumps and by normal completion alike, so the font is disposed and
' the cursor reset on both paths.
Finish:
            textFont.Dispose()
            Me.Cursor = Cursors.Default
            If Preview = False Then
                Me.cmdOpen.Enabled = True
                Me.GroupImage.Enabled = True
                Me.groupBackground.Enabled = True
                Me.GroupFont.Enabled = True
                Me.groupColors.Enabled = True
                Me.GroupPage.Enabled = True
                Me.EmergencyGroupBox.Enabled = True
                Me.GroupReturns.Enabled = True
                Me.GroupOrientation.Enabled = True
                Me.groupMargins.Enabled = True
                Me.ProgressBar.Visible = False
                Me.chkAntialias.Enabled = True
                Me.cmdConvert.Text = AppStrings.ConvertButtonText
                Me.lblURL.Visible = True
            End If
            ' cmdCopyToPlayer is enabled only after a non-preview run has passed through Finish.
            If Preview = False Then Me.cmdCopyToPlayer.Enabled = True
        End If
    End Sub
End Class
