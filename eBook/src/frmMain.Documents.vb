' Opens a document on the main form and rebuilds its output whenever format or layout options
' change. A dropped file's extension is checked, its path goes into _currentPath, and
' RefreshControlStates re-enables the options and asks GenerateEbook for page 1. The three
' Extract/Convert functions each run an external program hidden, wait for it to exit, and read
' back what it wrote under the temp path. The two functions that share the temp folder empty it
' before and after each run, so their calls must not overlap. SaveJpeg, FindImageCodec and
' PickFontStyle are self-contained helpers for image encoding and font choice.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region "EVENTS"

    ''' <summary>
    ''' Called from OpenDocument once a new path is accepted. It unlocks every option group and both
    ''' buttons, hides the loading label, shows the group that matches the chosen format, and
    ''' regenerates from page 1 with GenerateEbook(True, False).
    ''' </summary>
    Private Sub RefreshControlStates()
        cmdConvert.Enabled = True
        GroupImage.Enabled = True
        groupBackground.Enabled = True
        GroupFont.Enabled = True
        groupColors.Enabled = True
        GroupPage.Enabled = True
        EmergencyGroupBox.Enabled = True
        GroupReturns.Enabled = True
        GroupOrientation.Enabled = True
        groupMargins.Enabled = True
        lblLoading.Visible = False
        cmdEditDocument.Enabled = True
        cmdConvert.Cursor = Cursors.Default
        ' The two format checks are independent. A format matching neither hides the blank-page
        ' control but leaves groupJPEG's visibility as it was.
        If cboImageType.SelectedItem = StringDecoder.DecodeString(411404292) Then
            groupJPEG.Enabled = True
            groupJPEG.Visible = True
            groupPNG.Enabled = False
            groupPNG.Visible = False
        Else
            groupJPEG.Enabled = False
        End If
        If cboImageType.SelectedItem = StringDecoder.DecodeString(411402902) Then
            groupJPEG.Enabled = False
            groupJPEG.Visible = False
            groupPNG.Enabled = True
            groupPNG.Visible = True
        Else
            groupPNG.Enabled = False
            groupPNG.Visible = False
        End If
        ' The page is reset before generating, so a newly opened document always starts at its
        ' first page.
        _currentPage = 1
        GenerateEbook(True, False)
    End Sub

    ''' <summary>
    ''' Val reads "" or non-numeric text as 0, so a blank box gets the default width back. Text such
    ''' as "12px" gives Val 12 and is kept as typed. Generation runs only once _screenSizeEdited is
    ''' set.
    ''' </summary>
    Private Sub OnScreenWidthLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScreenWidth.Leave
        If Val(txtScreenWidth.Text) = 0 Then
            txtScreenWidth.Text = StringDecoder.DecodeString(411403114)
        End If
        If _screenSizeEdited Then
            GenerateEbook(True, True)
        End If
    End Sub

    ''' <summary>
    ''' Mirrors OnScreenWidthLeave for the height box and uses the same _screenSizeEdited flag.
    ''' </summary>
    Private Sub OnScreenHeightLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtScreenHeight.Leave
        If Val(txtScreenHeight.Text) = 0 Then
            txtScreenHeight.Text = StringDecoder.DecodeString(411403124)
        End If
        If _screenSizeEdited Then
            GenerateEbook(True, True)
        End If
    End Sub

    ''' <summary>
    ''' Ignored while _isBusy, so a selection change during generation does not start another
    ''' GenerateEbook call.
    ''' </summary>
    Private Sub OnFormatChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboImageType.SelectedIndexChanged
        If Not _isBusy Then
            If cboImageType.SelectedItem = StringDecoder.DecodeString(411403134) Then
                ' groupJPEG follows groupBackground's enabled state, so it stays locked while
                ' generation has locked the options.
                groupJPEG.Enabled = groupBackground.Enabled
                groupJPEG.Visible = True
            Else
                groupJPEG.Enabled = False
            End If
            If cboImageType.SelectedItem = StringDecoder.DecodeString(411402376) Then
                groupJPEG.Visible = False
                groupPNG.Enabled = groupBackground.Enabled
                groupPNG.Visible = True
            Else
                groupPNG.Enabled = False
                groupPNG.Visible = False
            End If
            GenerateEbook(True, True)

        End If
    End Sub

    ''' <summary>
    ''' The tool under the app folder unpacks the document at _currentPath into a temp folder. The
    ''' first index file there is searched for item ids, and each id's path is looked up in the same
    ''' file. The referenced files are joined into one output file and read back. If that yields no
    ''' text, the largest file matching a second pattern is used instead. Both the folder and the
    ''' output file are deleted before returning.
    ''' </summary>
    Function ExtractBookText(ByVal fileName As String) As String
        Dim combinedText As String

        Dim bookText As String

        ' A missing tool returns String.Empty, the same value as a document with no text, so
        ' callers cannot tell the two apart.
        If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411402386)) = False Then
            MsgBox(StringDecoder.DecodeString(411402407), MsgBoxStyle.OkOnly)
            Return String.Empty
        End If
        'Create Temp Folder
        If Directory.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402436)) Then
            ' Removing any folder left by an earlier run keeps its files from being read as part
            ' of this document.
            Directory.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402436), True)
        End If
        Directory.CreateDirectory(Path.GetTempPath & StringDecoder.DecodeString(411402436))
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402452)) Then
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402452))
        End If

        Dim MyProcess As New Process
        MyProcess.StartInfo.FileName = AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411402386)
        MyProcess.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden

        MyProcess.StartInfo.Arguments = StringDecoder.DecodeString(411402466) & _currentPath & StringDecoder.DecodeString(411402474) & Path.GetTempPath & StringDecoder.DecodeString(411402484)
        MyProcess.Start()
        ' Blocks the UI thread until the tool exits, so the folder is complete before it is
        ' scanned.
        MyProcess.WaitForExit()
        MyProcess.Dispose()

        ' The Exit For at the end of the body means only the first matching index file is used. If
        ' none matches, no output file is written and bookText stays Nothing.
        For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path.GetTempPath & StringDecoder.DecodeString(411402436), FileIO.SearchOption.SearchTopLevelOnly, StringDecoder.DecodeString(411402245))
            Dim flLines() As String = File.ReadAllLines(foundFile)
            For nCounter As Integer = 0 To UBound(flLines)
                Dim nPos As Integer = InStr(flLines(nCounter).ToLower, StringDecoder.DecodeString(411402257))
                If nPos > 0 Then
                    Dim nPos2 As Integer = InStr(nPos + 7, flLines(nCounter), StringDecoder.DecodeString(411402466))
                    ' The value starts 7 characters after the first marker and ends at the next
                    ' delimiter. A line with no delimiter after the marker is skipped.
                    If nPos2 = 0 Then Continue For
                    ' Example: marker at nPos = 5 and delimiter at nPos2 = 20 give Mid(line, 12,
                    ' 8), which is characters 12 to 19.
                    Dim itemId As String = Mid(flLines(nCounter), nPos + 7, nPos2 - nPos - 7)
                    ' Every line is scanned again for each id, and the id is compared lowercased,
                    ' so case does not matter. Each line that names the id appends its file again.
                    For nCounter2 As Integer = 0 To UBound(flLines)
                        nPos2 = InStr(flLines(nCounter2).ToLower, StringDecoder.DecodeString(411402271) & itemId.ToLower & StringDecoder.DecodeString(411402466))
                        If nPos2 > 0 Then
                            ' nPos2 is reused, and the path marker is searched from the start of
                            ' that line, not from after the id.
                            nPos2 = InStr(flLines(nCounter2).ToLower, StringDecoder.DecodeString(411402282))
                            If nPos2 > 0 Then
                                Dim nPos3 As Integer = InStr(nPos2 + 6, flLines(nCounter2), StringDecoder.DecodeString(411402466))
                                If nPos3 > 0 Then
                                    ' Example: path marker at nPos2 = 3 and delimiter at nPos3 =
                                    ' 25 give Mid(line, 9, 16), which is characters 9 to 24.
                                    Dim itemPath As String = Mid(flLines(nCounter2), nPos2 + 6, nPos3 - nPos2 - 6)
                                    ' The path is appended straight to the base folder with no
                                    ' separator added. A path that resolves outside that folder,
                                    ' for example through "..", is skipped before File.Exists is
                                    ' checked.
                                    If IsWithinFolder(Path.GetTempPath & StringDecoder.DecodeString(411402295), itemPath) AndAlso File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402295) & itemPath) Then
                                        ' Files are joined in the order the index lists them, with
                                        ' nothing between them.
                                        combinedText = combinedText & File.ReadAllText(Path.GetTempPath & StringDecoder.DecodeString(411402295) & itemPath)
                                    End If
                                End If
                            End If
                        End If
                    Next nCounter2
                End If
            Next nCounter
            File.WriteAllText(Path.GetTempPath & StringDecoder.DecodeString(411402452), combinedText)
            Exit For
        Next foundFile
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402452)) Then
            bookText = ReadTextFile(Path.GetTempPath & StringDecoder.DecodeString(411402452))
        End If


        ' VB's = treats Nothing as equal to String.Empty, so the fallback runs both when the
        ' output file was missing and when it was empty.
        If bookText = String.Empty Then
            Dim largestLength As Integer
            Dim largestFile As String = String.Empty
            ' The comparison is a strict >, so when two files are the same size the first one
            ' found is kept.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path.GetTempPath & StringDecoder.DecodeString(411402436), FileIO.SearchOption.SearchTopLevelOnly, StringDecoder.DecodeString(411402312))
                ' largestLength starts at 0, so zero-length files are never chosen. Lengths above
                ' Integer.MaxValue make CInt throw an OverflowException.
                If My.Computer.FileSystem.GetFileInfo(foundFile).Length > largestLength Then
                    largestFile = foundFile
                    largestLength = CInt(My.Computer.FileSystem.GetFileInfo(foundFile).Length)
                End If
            Next foundFile

            If largestFile = String.Empty Then
                bookText = String.Empty
            Else
                bookText = ReadTextFile(largestFile)
            End If
        End If

        'Delete Temp Folder
        If Directory.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402436)) Then
            ' If an exception skips this cleanup, the deletion at the start of the next run still
            ' clears the leftovers.
            Directory.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402436), True)
        End If
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402452)) Then
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402452))
        End If
        Return bookText

    End Function

    ''' <summary>
    ''' The tool path is an environment variable's value plus a fixed suffix; an unset variable
    ''' makes the path just the suffix. Unlike ExtractBookText, each index line names its file path
    ''' directly with no id lookup, the output file is a different one, and there is no largest-file
    ''' fallback.
    ''' </summary>
    Function ExtractTextViaEnvironmentTool(ByVal fileName As String) As String
        Dim combinedText As String
        Dim itemPath As String

        Dim bookText As String

        If IO.File.Exists(System.Environment.GetEnvironmentVariable(StringDecoder.DecodeString(411402325)) & StringDecoder.DecodeString(411402338)) = False Then
            MsgBox(StringDecoder.DecodeString(411402352), MsgBoxStyle.OkOnly)
            Return String.Empty
        End If
        'Create Temp Folder
        If Directory.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402436)) Then
            Directory.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402436), True)
        End If
        Directory.CreateDirectory(Path.GetTempPath & StringDecoder.DecodeString(411402436))
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402629)) Then
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402629))
        End If

        Dim MyProcess As New Process
        MyProcess.StartInfo.FileName = System.Environment.GetEnvironmentVariable(StringDecoder.DecodeString(411402325)) & StringDecoder.DecodeString(411402338)
        MyProcess.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden

        ' The temp folder comes before _currentPath here, the reverse of ExtractBookText's
        ' argument order.
        MyProcess.StartInfo.Arguments = StringDecoder.DecodeString(411402643) & Path.GetTempPath & StringDecoder.DecodeString(411402661) & _currentPath
        MyProcess.Start()
        MyProcess.WaitForExit()

        For Each foundFile As String In My.Computer.FileSystem.GetFiles(Path.GetTempPath & StringDecoder.DecodeString(411402436), FileIO.SearchOption.SearchTopLevelOnly, StringDecoder.DecodeString(411402678))
            Dim flLines() As String = File.ReadAllLines(foundFile)
            For nCounter As Integer = 0 To UBound(flLines)
                Dim nPos As Integer = InStr(flLines(nCounter).ToLower, StringDecoder.DecodeString(411402690))
                If nPos > 0 Then
                    ' The second search starts at the first marker, so the second marker only
                    ' counts at or after it.
                    nPos = InStr(nPos, flLines(nCounter).ToLower, StringDecoder.DecodeString(411402709))
                    ' itemPath is declared outside the loop, so it is cleared here: a line
                    ' without the second marker or the end delimiter after it names no path.
                    itemPath = Nothing
                    If nPos > 0 Then
                        Dim nPos4 As Integer = InStr(nPos, flLines(nCounter), StringDecoder.DecodeString(411402723))
                        ' Example: nPos = 10 and delimiter at nPos4 = 30 give Mid(line, 17, 13),
                        ' which is characters 17 to 29.
                        If nPos4 > 0 Then itemPath = Mid(flLines(nCounter), nPos + 7, nPos4 - nPos - 7)
                    End If
                    ' Before any path has been found, itemPath is Nothing. The
                    ' concatenation then names the folder itself, which File.Exists rejects.
                    If IsWithinFolder(Path.GetTempPath & StringDecoder.DecodeString(411402295), itemPath) AndAlso File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402295) & itemPath) Then

                        combinedText = combinedText & File.ReadAllText(Path.GetTempPath & StringDecoder.DecodeString(411402295) & itemPath)
                    End If
                End If


            Next nCounter
            ' Written even when no path matched, so ReadTextFile then reads an empty output file.
            File.WriteAllText(Path.GetTempPath & StringDecoder.DecodeString(411402629), combinedText)
            Exit For
        Next foundFile

        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402629)) Then
            bookText = ReadTextFile(Path.GetTempPath & StringDecoder.DecodeString(411402629))
        End If

        'Delete Temp Folder
        If Directory.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402436)) Then
            Directory.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402436), True)
        End If
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402629)) Then
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402629))
        End If
        Return bookText
    End Function

    ''' <summary>
    ''' Needs no temp folder: the tool writes a single output file, which is read and then deleted
    ''' right away. If no output file appears, String.Empty is returned.
    ''' </summary>
    Function ConvertToText(ByVal fileName As String) As String
        Dim bookText As String

        If IO.File.Exists(AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411402732)) = False Then
            MsgBox(StringDecoder.DecodeString(411402496), MsgBoxStyle.OkOnly)
            Return String.Empty
        End If
        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402524)) Then
            ' Deleting any earlier output first keeps a failed run from returning text from a
            ' previous conversion.
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402524))
        End If

        Dim MyProcess As New Process
        MyProcess.StartInfo.FileName = AppDomain.CurrentDomain.BaseDirectory & StringDecoder.DecodeString(411402732)
        MyProcess.StartInfo.WindowStyle = System.Diagnostics.ProcessWindowStyle.Hidden

        MyProcess.StartInfo.Arguments = StringDecoder.DecodeString(411402538) & _currentPath & StringDecoder.DecodeString(411402474) & Path.GetTempPath & StringDecoder.DecodeString(411402557)
        MyProcess.Start()
        MyProcess.WaitForExit()

        If File.Exists(Path.GetTempPath & StringDecoder.DecodeString(411402524)) Then
            bookText = ReadTextFile(Path.GetTempPath & StringDecoder.DecodeString(411402524))
            File.Delete(Path.GetTempPath & StringDecoder.DecodeString(411402524))
        Else
            bookText = String.Empty
        End If

        Return bookText

    End Function


    ''' <summary>
    ''' Loads the whole file into memory, overwrites the bytes at offsets 22 to 25, and rewrites the
    ''' file. The file must be at least 26 bytes long, or the first assignment throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Sub PatchFileHeader(ByVal fileName As String)

        Dim fStream As FileStream
        Dim wStream As FileStream

        Dim original() As Byte = New Byte() {}
        'Open an existing file
        fStream = New FileStream(fileName, FileMode.Open)
        Dim r As New BinaryReader(fStream)

        'Start reading the binary file
        r.BaseStream.Seek(0, SeekOrigin.Begin)

        ' The buffer is sized from FileInfo.Length; a length above Integer.MaxValue makes CInt
        ' throw.
        ReDim original(CInt(New System.IO.FileInfo(fileName).Length) - 1)
        r.Read(original, 0, original.Length)

        r.Close()
        fStream.Close()

        original(22) = &H24
        original(23) = &HFF
        original(24) = &HFF
        original(25) = &HFF


        ' FileMode.CreateNew throws if the file already exists, so the delete has to come first.
        File.Delete(fileName)

        'Create a new file

        wStream = New FileStream(fileName, FileMode.CreateNew)
        Dim w As New BinaryWriter(wStream)

        'Write the entire contents of the original file to the new one
        w.Write(original)
        wStream.Flush()

        ' Closing the writer also closes wStream.
        w.Close()

    End Sub

    ''' <summary>
    ''' Only file-drop data gets a drop effect. Anything else shows the no-drop cursor and never
    ''' reaches HandleFileDrop.
    ''' </summary>
    Private Sub HandleDragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub HandleFileDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        Try
            Dim itmFiles() As String
            ' Only the first of several dropped files is opened. An exception during opening is
            ' shown in a message box.
            itmFiles = CType(e.Data.GetData(DataFormats.FileDrop, True), String())
            OpenDocument(itmFiles(0))
            Me.Focus()
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' The extension is the text after the last separator, uppercased and compared with each Case.
    ''' A name with no separator gives nPoint = 0 and is ignored silently, with no beep. An unknown
    ''' extension beeps and leaves the current document unchanged.
    ''' </summary>
    Private Sub OpenDocument(ByVal fileName As String)
        Dim accepted As Boolean

        ' A start of -1 makes InStrRev search from the end, so the last separator is the one
        ' found.
        Dim nPoint As Integer = InStrRev(fileName, StringDecoder.DecodeString(411402572), -1, CompareMethod.Binary)
        If nPoint <> 0 Then
            Dim sExtension As String = Mid(fileName, nPoint + 1).ToUpper
            Select Case sExtension
                Case StringDecoder.DecodeString(411402580)
                    accepted = True
                Case StringDecoder.DecodeString(411402590), StringDecoder.DecodeString(411402600)
                    accepted = True
                Case StringDecoder.DecodeString(411402611)
                    accepted = True
                Case StringDecoder.DecodeString(411402621)
                    accepted = True
                Case StringDecoder.DecodeString(411403911)
                    accepted = True
                ' This type is accepted only while _wordInstalled is set; otherwise it falls
                ' through to a beep.
                Case StringDecoder.DecodeString(411403921)
                    If _wordInstalled Then
                        accepted = True
                    End If
                Case Else
                    accepted = False
            End Select

            If Not accepted Then
                Beep()
            Else
                _currentPath = fileName
                ' The previous document's text is cleared before RefreshControlStates calls
                ' GenerateEbook.
                AppStrings.DocumentText = String.Empty
                RefreshControlStates()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the first style the family supports, in the order Regular, Bold, Italic, Underline,
    ''' Strikeout, and falls back to Regular if none is supported. New FontFamily throws
    ''' ArgumentException for a name that is not installed.
    ''' </summary>
    Private Function PickFontStyle(ByVal fontName As String) As FontStyle
        Dim availableStyle As FontStyle
        Dim myFamily As FontFamily

        ' Create a FontFamily from the given name.
        myFamily = New FontFamily(fontName)

        ' Check whether the font face supports regular text.
        If myFamily.IsStyleAvailable(FontStyle.Regular) Then
            availableStyle = FontStyle.Regular

        Else
            If myFamily.IsStyleAvailable(FontStyle.Bold) Then
                availableStyle = FontStyle.Bold

            Else
                If myFamily.IsStyleAvailable(FontStyle.Italic) Then
                    availableStyle = FontStyle.Italic

                Else
                    If myFamily.IsStyleAvailable(FontStyle.Underline) Then
                        availableStyle = FontStyle.Underline

                    Else
                        If myFamily.IsStyleAvailable(FontStyle.Strikeout) Then
                            availableStyle = FontStyle.Strikeout

                        Else
                            availableStyle = FontStyle.Regular

                        End If
                    End If
                End If
            End If
        End If
        myFamily.Dispose()
        Return availableStyle
    End Function

    ''' <summary>
    ''' Runs only while cmdConvert is visible and no generation is in progress. It clears the cached
    ''' text and regenerates from page 1 with both flags False, unlike the option handlers, which
    ''' pass True, True.
    ''' </summary>
    Private Sub RegenerateOnShow(ByVal sender As Object, ByVal e As System.EventArgs)
        If cmdConvert.Visible = True Then
            If Not _isBusy Then
                AppStrings.DocumentText = String.Empty
                _currentPage = 1
                GenerateEbook(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Quality values outside 0 to 100 become 95. For example, 150 or -1 gives 95, while 0 and 100
    ''' are kept. If no encoder has the MIME type, jpegCodec is Nothing and is passed to Save as it
    ''' is.
    ''' </summary>
    Public Shared Sub SaveJpeg(ByVal path As String, ByVal img As Image, ByVal quality As Long)
        If quality < 0 OrElse quality > 100 Then
            quality = 95
        End If
        Dim qualityParam As New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, quality)
        Dim jpegCodec As ImageCodecInfo = FindImageCodec(StringDecoder.DecodeString(411403931))
        Dim encoderParams As New EncoderParameters(1)
        encoderParams.Param(0) = qualityParam
        img.Save(path, jpegCodec, encoderParams)
    End Sub

    ''' <summary>
    ''' Resolves both paths to full form and checks for a case-insensitive prefix. Example: base
    ''' C:\T\x\ with ..\y.txt resolves to C:\T\y.txt, which does not start with C:\T\x\, so the
    ''' result is False. Any exception, such as one from invalid path characters, also gives False.
    ''' A Nothing relativePath leaves only the base path, which returns True.
    ''' </summary>
    Private Shared Function IsWithinFolder(ByVal basePath As String, ByVal relativePath As String) As Boolean
        Try
            Dim fullBase As String = Path.GetFullPath(basePath)
            Dim fullTarget As String = Path.GetFullPath(basePath & relativePath)
            Return fullTarget.StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' A linear scan over the installed encoders that returns the first exact MIME match, or
    ''' Nothing when there is none.
    ''' </summary>
    Private Shared Function FindImageCodec(ByVal mimeType As String) As ImageCodecInfo
        Dim codecs As ImageCodecInfo() = ImageCodecInfo.GetImageEncoders()
        For i As Integer = 0 To codecs.Length - 1
            If codecs(i).MimeType = mimeType Then
                Return codecs(i)
            End If
        Next i
        Return Nothing
    End Function

    ''' <summary>
    ''' Shared by both combo boxes. It regenerates only while cmdConvert is visible and no
    ''' generation is running.
    ''' </summary>
    Private Sub RegenerateIfVisible(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPagesPerFolder.SelectedIndexChanged, cboEmergencyMode.SelectedIndexChanged
        If cmdConvert.Visible AndAlso Not _isBusy Then
            GenerateEbook(True, True)
        End If
    End Sub


#End Region

End Class
