' Collects layout and output options for an e-book (font, size, text colour, rotation, margins,
' pages per folder, image type, text encoding and player entry) and regenerates the result through
' GenerateEbook whenever one of them changes. The Load handler loads the stored configuration
' through DataStore, fills the option lists and picks their defaults. Entry switching saves the
' outgoing entry and loads the new one with _isBusy set, so the option handlers fired by that load
' skip GenerateEbook. The two rotation boxes share _isSyncingOptions so that switching one off
' from the other's handler does not regenerate twice. Closing the form saves the current entry and
' then the configuration.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.CompilerServices
Imports href.Utils.EncodingTools
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Dim _copyFolderNames() As String
    Dim _copyFolderCount As Integer
    ''' <summary>
    ''' True only while one rotation handler is unchecking the other box, so the second box's
    ''' CheckedChanged handler returns without doing anything.
    ''' </summary>
    Dim _isSyncingOptions As Boolean
    Dim _currentPath As String
    ''' <summary>
    ''' Set by HandleResize when the wait cursor is showing, so a resize or Convert click during a
    ''' generation is recorded instead of starting a second, overlapping generation.
    ''' </summary>
    Dim _isRegenerationPending As Boolean
    ''' <summary>
    ''' Starts False and is cleared again whenever BrowseForInputFile accepts a newly chosen file.
    ''' </summary>
    Dim _needsFileReload As Boolean = False
    Dim _currentEntry As String
    Dim _savedPageCount As Integer
    Dim _wordInstalled As Boolean
    ''' <summary>
    ''' True while SwitchEntry loads an entry and makes its first regeneration; every option-change
    ''' handler here checks it and skips GenerateEbook while it is set.
    ''' </summary>
    Dim _isBusy As Boolean
    ''' <summary>
    ''' Filled by IsWordInstalled from the default value of a registry key; it keeps its previous
    ''' value when that key or its default value is absent.
    ''' </summary>
    Dim _exportFormat As String
    Dim _screenSizeEdited As Boolean
    Dim _hasPendingChanges As Boolean
    Dim _inputsEdited As Boolean
    ''' <summary>
    ''' Page shown in the preview; HandleResize and both rotation handlers put it back to 1.
    ''' </summary>
    Dim _currentPage As Integer = 1
    Dim _components As System.ComponentModel.IContainer

    Friend WithEvents GroupPreview As System.Windows.Forms.GroupBox
    Friend WithEvents GroupPlayer As System.Windows.Forms.GroupBox
    Friend WithEvents lblScreenHeight As System.Windows.Forms.Label
    Friend WithEvents lblScreenWidth As System.Windows.Forms.Label
    Friend WithEvents txtScreenHeight As System.Windows.Forms.TextBox
    Friend WithEvents txtScreenWidth As System.Windows.Forms.TextBox
    Friend WithEvents cboMP3Player As System.Windows.Forms.ComboBox
    Friend WithEvents lblImageType As System.Windows.Forms.Label
    Friend WithEvents cboImageType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupPage As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboPagesPerFolder As System.Windows.Forms.ComboBox
    Friend WithEvents cmdConvert As System.Windows.Forms.Button
    Friend WithEvents cmdOpen As System.Windows.Forms.Button
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents cmdCopyToPlayer As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupImage As System.Windows.Forms.GroupBox
    Friend WithEvents chkAntialias As System.Windows.Forms.CheckBox
    Friend WithEvents chkRotate270 As System.Windows.Forms.CheckBox
    Friend WithEvents chkRotate90 As System.Windows.Forms.CheckBox
    Friend WithEvents chkPageNumbers As System.Windows.Forms.CheckBox
    Friend WithEvents chkInverse As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupReturns As System.Windows.Forms.GroupBox
    Friend WithEvents chkIgnoreEnters As System.Windows.Forms.CheckBox
    Friend WithEvents chkRightToLeft As System.Windows.Forms.CheckBox
    Friend WithEvents GroupOrientation As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupFont As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboFontSize As System.Windows.Forms.ComboBox
    Friend WithEvents cboFont As System.Windows.Forms.ComboBox
    Friend WithEvents groupColors As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblForeColor As System.Windows.Forms.Label
    Friend WithEvents lblBackColor As System.Windows.Forms.Label
    Friend WithEvents groupBackground As System.Windows.Forms.GroupBox
    Friend WithEvents txtBackgroundImage As System.Windows.Forms.TextBox
    Friend WithEvents cmdBrowseBackground As System.Windows.Forms.Button
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents cboMP3Maker As System.Windows.Forms.ComboBox
    Friend WithEvents groupJPEG As System.Windows.Forms.GroupBox
    Friend WithEvents trackJPEGQuality As Dotnetrix.Controls.TrackBar
    Friend WithEvents lblJPEGQuality As System.Windows.Forms.Label
    Friend WithEvents lblFilesize As System.Windows.Forms.Label
    Friend WithEvents mnuMP3Player As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ResetTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetAllTemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cboEncoding As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents groupPNG As System.Windows.Forms.GroupBox
    Friend WithEvents chkCompressPNG As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEditDocument As System.Windows.Forms.Button
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents groupMargins As System.Windows.Forms.GroupBox
    Friend WithEvents txtMarginRight As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMarginBottom As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtMarginLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMarginTop As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupEmergency As System.Windows.Forms.GroupBox
    Friend WithEvents picBlack As System.Windows.Forms.PictureBox
    Friend WithEvents TrackBarForeColor As Dotnetrix.Controls.TrackBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblColorPercent As System.Windows.Forms.Label
    Friend WithEvents picDown As System.Windows.Forms.PictureBox
    Friend WithEvents picButtonUp As System.Windows.Forms.PictureBox
    Friend WithEvents picButtonUpPressed As System.Windows.Forms.PictureBox
    Friend WithEvents picButtonDown As System.Windows.Forms.PictureBox
    Friend WithEvents picButtonDownPressed As System.Windows.Forms.PictureBox
    Friend WithEvents picBigWatch As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label

    ''' <summary>
    ''' Win32 SystemParametersInfo import; SetLastError lets Marshal.GetLastWin32Error report the
    ''' cause when it returns False, and pvParam is passed by reference so the call can write a
    ''' UInteger back.
    ''' </summary>
    <DllImport("user32", EntryPoint:="SystemParametersInfo", CharSet:=CharSet.Auto, SetLastError:=True)> _
    Private Shared Function SystemParametersInfo(ByVal uiAction As UInteger, ByVal uiParam As UInteger, ByRef pvParam As UInteger, ByVal fWinIni As UInteger) As Boolean
    End Function

    ''' <summary>
    ''' InitializeComponent creates every control field; nothing may touch a control before it runs,
    ''' and the option lists are filled later, in the Load handler.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Utils "
    ''' <summary>
    ''' The encoding list's first entry, AppStrings.AutoEncodingItem, selects OpenTextFile's own
    ''' encoding handling. Any other entry is an EncodingInfo.Name and is passed to
    ''' Encoding.GetEncoding. Only that first branch catches errors; exceptions from the
    ''' named-encoding branch reach the caller.
    ''' </summary>
    Public Function ReadTextFile(ByVal filename As String) As String
        If Not (cboEncoding.SelectedItem = AppStrings.AutoEncodingItem) Then
            ' The combo item is the name stored by InitializeOptions, so the lookup uses exactly
            ' the names that Encoding.GetEncodings reported.
            Dim Encodage As System.Text.Encoding = System.Text.Encoding.GetEncoding(cboEncoding.SelectedItem)
            Dim reader As New IO.StreamReader(filename, Encodage)
            Dim text As String = reader.ReadToEnd
            reader.Close()
            Return text
        Else
            Try
                Dim reader As IO.StreamReader = OpenTextFile(filename)
                Dim text As String = reader.ReadToEnd
                reader.Close()
                Return text
            Catch
                ' Any failure to open or read in the automatic branch shows a critical message box
                ' and returns an empty string, so a caller sees the same result for an unreadable
                ' file as for an empty one.
                MsgBox(StringDecoder.DecodeString(411404655), MsgBoxStyle.Critical, StringDecoder.DecodeString(411406008))
                Return String.Empty
            End Try
        End If
    End Function

    ''' <summary>
    ''' Reports True as soon as the first key exists under HKEY_CLASSES_ROOT, whether or not the
    ''' second key is found; only the first key decides the result.
    ''' </summary>
    Public Function IsWordInstalled() As Boolean
        Dim reg As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot
        Dim regKey As Microsoft.Win32.RegistryKey
        Dim regSubKey As Microsoft.Win32.RegistryKey

        regKey = reg.OpenSubKey(StringDecoder.DecodeString(411406020))
        If regKey Is Nothing Then
            Return False
        Else
            regKey.Close()
            ' The second key is optional: its unnamed default value, when present, is kept in
            ' _exportFormat for later use.
            regSubKey = reg.OpenSubKey(StringDecoder.DecodeString(411406043))
            If regSubKey IsNot Nothing AndAlso Not regSubKey.GetValue(String.Empty) Is Nothing Then
                _exportFormat = CStr(regSubKey.GetValue(String.Empty))
            End If
            If regSubKey IsNot Nothing Then regSubKey.Close()
            Return True
        End If
    End Function

    Public Function StripHTML(ByVal SourceHTML As String) As String
        Try
            ' CR and LF both become spaces before any pattern runs, so a CRLF pair turns into two
            ' spaces; any line breaks in the result come only from replacement strings.
            SourceHTML = SourceHTML.Replace(Microsoft.VisualBasic.ChrW(13), ChrW(32))
            SourceHTML = SourceHTML.Replace(Microsoft.VisualBasic.ChrW(10), ChrW(32))
            ' The innermost Replace runs first (tabs to spaces, then the first pattern). Each
            ' pattern sees the output of all the ones nested inside it, so reordering entries
            ' changes the result. All but the first and the last three patterns ignore case.
            ' After the case-insensitive patterns, LF is turned into CR and three more plain
            ' replacements run on the result.
            Return System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
        System.Text.RegularExpressions.Regex.Replace( _
       System.Text.RegularExpressions.Regex.Replace( _
       System.Text.RegularExpressions.Regex.Replace( _
      System.Text.RegularExpressions.Regex.Replace( _
      System.Text.RegularExpressions.Regex.Replace( _
      System.Text.RegularExpressions.Regex.Replace( _
     System.Text.RegularExpressions.Regex.Replace( _
     System.Text.RegularExpressions.Regex.Replace( _
    System.Text.RegularExpressions.Regex.Replace( _
    System.Text.RegularExpressions.Regex.Replace( _
    System.Text.RegularExpressions.Regex.Replace( _
    System.Text.RegularExpressions.Regex.Replace( _
    System.Text.RegularExpressions.Regex.Replace( _
    System.Text.RegularExpressions.Regex.Replace( _
    SourceHTML.Replace(Microsoft.VisualBasic.ChrW(9), ChrW(32)), _
    StringDecoder.DecodeString(411406073), StringDecoder.DecodeString(411404588)), _
    StringDecoder.DecodeString(411405828), StringDecoder.DecodeString(411405852), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405865), StringDecoder.DecodeString(411405895), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405909), String.Empty, RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405935), StringDecoder.DecodeString(411406217), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406232), StringDecoder.DecodeString(411406264), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406280), String.Empty, RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406310), StringDecoder.DecodeString(411406335), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406093), StringDecoder.DecodeString(411406124), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406139), String.Empty, RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406167), StringDecoder.DecodeString(411406189), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411406197), StringDecoder.DecodeString(411405448), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405456), StringDecoder.DecodeString(411405448), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405475), StringDecoder.DecodeString(411405498), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405507), StringDecoder.DecodeString(411405498), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405529), StringDecoder.DecodeString(411405498), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405550), String.Empty, RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411404588), StringDecoder.DecodeString(411404588), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405564), StringDecoder.DecodeString(411405317), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405327), StringDecoder.DecodeString(411405336), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405344), StringDecoder.DecodeString(411405353), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405361), StringDecoder.DecodeString(411405370), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405381), StringDecoder.DecodeString(411405390), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405336), StringDecoder.DecodeString(411405336), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405353), StringDecoder.DecodeString(411405353), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405398), StringDecoder.DecodeString(411405406), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405416), StringDecoder.DecodeString(411405424), RegexOptions.IgnoreCase), _
    StringDecoder.DecodeString(411405434), String.Empty, RegexOptions.IgnoreCase).Replace( _
    StringDecoder.DecodeString(411405707), StringDecoder.DecodeString(411405448)).Replace(Microsoft.VisualBasic.ChrW(10), ChrW(13)), _
    StringDecoder.DecodeString(411405448), StringDecoder.DecodeString(411404588)), _
    StringDecoder.DecodeString(411406189), StringDecoder.DecodeString(411404588)), _
    StringDecoder.DecodeString(411405716), StringDecoder.DecodeString(411404588))

        Catch ex As Exception

        End Try
        ' Reached only when the chain throws, since success returns above; the exception is
        ' swallowed and an empty string comes back, the same as for empty input.
        Return String.Empty
    End Function
    ''' <summary>
    ''' Starts a process from text and swallows every exception, so a missing program or a bad path
    ''' fails without any message to the user.
    ''' </summary>
    Public Sub RunProgram(ByVal text As String)
        Try
            ' Text that starts with neither of the two prefixes is treated as a local path and is
            ' acted on only if a file or directory with that name exists; otherwise nothing
            ' starts.
            If Not text.ToLower.StartsWith(StringDecoder.DecodeString(411405729)) And Not text.ToLower.StartsWith(StringDecoder.DecodeString(411405740)) Then
                If IO.File.Exists(text) Or IO.Directory.Exists(text) Then
                    ' Paths without the given ending are handed as the argument to the program
                    ' named by the decoded string; paths with that ending are started directly.
                    If Not text.ToLower.EndsWith(StringDecoder.DecodeString(411405753)) Then
                        System.Diagnostics.Process.Start(New ProcessStartInfo(StringDecoder.DecodeString(411405764), text))
                    Else
                        System.Diagnostics.Process.Start(text)
                    End If
                End If
            Else
                ' Text with one of the prefixes is started directly, with no existence check.
                System.Diagnostics.Process.Start(text)
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region " Form Events "
    Private Sub HandleFormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The entry is saved before the configuration is written, so the configuration write comes
        ' last on close.
        SaveCurrentEntry()
        DataStore.SaveConfig()
    End Sub
    Private Sub InitializeOptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblFilesize.Text = String.Empty

        ' Only the first two letters of the culture name are compared, so every region of that
        ' language matches. This must run before the combo boxes below are filled, because
        ' AllPagesItem and AutoEncodingItem are added as items. ReadTextFile later compares against
        ' AutoEncodingItem.
        If Mid(Globalization.CultureInfo.CurrentCulture.Name.ToLower, 1, 2) = StringDecoder.DecodeString(411405779) Then
            AppStrings.AllPagesItem = StringDecoder.DecodeString(411405788)
            AppStrings.ConvertButtonText = StringDecoder.DecodeString(411405800)
            AppStrings.AutoEncodingItem = StringDecoder.DecodeString(411405574)
        End If

        ' The label shows AppStrings.URLText; when that is empty the label is switched to
        ' AutoSize, which shrinks it to fit its empty text.
        lblURL.Text = AppStrings.URLText
        If AppStrings.URLText = String.Empty Then lblURL.AutoSize = True

        ' Must run before the player-maker loop at the end of this handler, which reads
        ' DataStore.theData.
        DataStore.LoadConfig()

        ' The result later chooses the file filter in BrowseForInputFile, and the call may set
        ' _exportFormat.
        _wordInstalled = IsWordInstalled()

        ' Add Degree Symbol
        chkRotate90.Text = chkRotate90.Text & Chr(176)
        ' The degree sign is appended to whatever label text the designer set, once per Load.
        chkRotate270.Text = chkRotate270.Text & Chr(176)

        ' Font Size
        Dim i As Integer
        ' Sizes 6 to 20 give fifteen items and 22 to 32 in steps of 2 give six more, twenty-one in
        ' all.
        For i = 6 To 20
            cboFontSize.Items.Add(i)
        Next

        For i = 22 To 32 Step 2
            cboFontSize.Items.Add(i)
        Next

        ' Index 1 selects size 7. _isBusy is still False here, so this selection fires
        ' RegenerateOnSelectionChanged and calls GenerateEbook(True, True).
        cboFontSize.SelectedIndex = 1

        ' Fonts
        Dim OneFamily As FontFamily
        ' Every family name reported by FontFamily.Families is listed, in the order returned.
        For Each OneFamily In FontFamily.Families
            cboFont.Items.Add(OneFamily.Name)
        Next

        If cboFont.Items.Count > 0 Then
            For i = 0 To cboFont.Items.Count - 1
                ' Each name goes through a late-bound call to a Strings function named by the
                ' decoded string, and the result is compared with the decoded font name; the first
                ' match is selected and the loop stops.
                If NewLateBinding.LateGet(Nothing, GetType(Strings), StringDecoder.DecodeString(411405603), New Object() {cboFont.Items(i)}, Nothing, Nothing, Nothing) = StringDecoder.DecodeString(411405615) Then
                    cboFont.SelectedIndex = i
                    Exit For
                End If
            Next
            ' Without Exit For the loop leaves i one past the last index, e.g. three fonts and no
            ' match end with i = 3 > 2, so the first font is selected instead.
            If i > cboFont.Items.Count - 1 Then
                cboFont.SelectedIndex = 0
            End If
        End If

        ' Eight fixed entries plus AppStrings.AllPagesItem as the ninth; index 1 makes the second
        ' entry the default.
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405627))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405636))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405646))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405656))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405666))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405676))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411405686))
        cboPagesPerFolder.Items.Add(StringDecoder.DecodeString(411402881))
        cboPagesPerFolder.Items.Add(AppStrings.AllPagesItem)
        cboPagesPerFolder.SelectedIndex = 1

        ' Three image types are listed, and none is selected here.
        cboImageType.Items.Add(StringDecoder.DecodeString(411404292))
        cboImageType.Items.Add(StringDecoder.DecodeString(411402892))
        cboImageType.Items.Add(StringDecoder.DecodeString(411402902))

        ' Encoding
        cboEncoding.Items.Add(AppStrings.AutoEncodingItem)

        ' Names are copied into a separate array and sorted there, so AutoEncodingItem stays at
        ' index 0 above the sorted list.
        Dim encodings() As System.Text.EncodingInfo = System.Text.Encoding.GetEncodings
        Dim encodingNames() As Object
        ' ReDim takes the upper bound, so Length - 1 gives exactly one slot per encoding.
        ReDim encodingNames(encodings.Length - 1)

        For i = 0 To encodings.Length - 1
            encodingNames(i) = encodings(i).Name
        Next

        ' Array.Sort on an Object array uses the default comparer, so the strings are ordered by
        ' the current culture's rules.
        System.Array.Sort(encodingNames)
        For i = 0 To encodings.Length - 1
            cboEncoding.Items.Add(encodingNames(i))
        Next

        ' Index 0 is AutoEncodingItem, which makes the automatic branch of ReadTextFile the
        ' default.
        cboEncoding.SelectedIndex = 0

        ' Three fixed emergency-mode entries; none is selected here.
        cboEmergencyMode.Items.Add(StringDecoder.DecodeString(411404524))
        cboEmergencyMode.Items.Add(StringDecoder.DecodeString(411402912))
        cboEmergencyMode.Items.Add(StringDecoder.DecodeString(411402924))

        Dim A As Integer
        ' alreadyListed becomes True when the row's value is already in cboMP3Maker, so each value
        ' is added only once, in the order it first appears.
        For i = 0 To DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows.Count - 1
            Dim alreadyListed As Boolean = False
            For A = 0 To cboMP3Maker.Items.Count - 1
                If DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(i)(StringDecoder.DecodeString(411404983)) = cboMP3Maker.Items(A) Then
                    alreadyListed = True
                    Exit For
                End If
            Next
            If Not alreadyListed Then
                ' We add the item
                cboMP3Maker.Items.Add(DataStore.theData.Tables(StringDecoder.DecodeString(411404819)).Rows(i)(StringDecoder.DecodeString(411404983)))
            End If
        Next

        For i = 0 To cboMP3Maker.Items.Count - 1
            ' The maker stored in the first row of the second table is selected; maker names are
            ' unique, so at most one index matches. Rows(0) throws if that table has no rows.
            If cboMP3Maker.Items(i) = DataStore.theData.Tables(StringDecoder.DecodeString(411404952)).Rows(0)(StringDecoder.DecodeString(411404983)) Then
                cboMP3Maker.SelectedIndex = i
            End If
        Next

        ' No match leaves SelectedIndex at -1 and falls back to the first maker; if the first
        ' table had no rows the list is empty and this assignment throws.
        If cboMP3Maker.SelectedIndex = -1 Then
            cboMP3Maker.SelectedIndex = 0
        End If

    End Sub
    Private Sub SwitchEntry(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMP3Player.SelectedIndexChanged
        ' The outgoing entry is saved before the new selection is loaded. _isBusy covers both the
        ' load and the first GenerateEbook, so the change handlers triggered by the loaded values
        ' don't each regenerate.
        SaveCurrentEntry()
        _isBusy = True
        LoadSelectedEntry()
        GenerateEbook(True, False)
        _isBusy = False
    End Sub
    Private Sub HandleResize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize, cmdConvert.Click
        ' The wait cursor marks a generation in progress; the request is only recorded in
        ' _isRegenerationPending, and the page stays unchanged.
        If Me.Cursor = Cursors.WaitCursor Then
            _isRegenerationPending = True
            Exit Sub
        End If
        ' Generation runs twice, first with False and then with True as the first argument, and
        ' only after both does the preview return to page 1.
        GenerateEbook(False, False)
        GenerateEbook(True, False)
        _currentPage = 1
    End Sub
    ''' <summary>
    ''' Typing in the background path regenerates on each keystroke unless an entry is being loaded.
    ''' </summary>
    Private Sub RegenerateOnTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBackgroundImage.TextChanged
        If Not _isBusy Then
            GenerateEbook(True, True)
        End If
    End Sub
    ''' <summary>
    ''' Moving the text-colour bar repaints the colour sample at once, even while _isBusy suppresses
    ''' regeneration.
    ''' </summary>
    Private Sub RegenerateOnValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ForeColorTrackBar.ValueChanged
        ' The text colour is the grey whose red, green and blue are 255 minus the value, the
        ' inverse of what LoadSelectedEntry sets the bar to.
        Dim grey As Integer = 255 - ForeColorTrackBar.Value
        lblForeColor.BackColor = Color.FromArgb(grey, grey, grey)
        If Not _isBusy Then
            GenerateEbook(True, True)
        End If
    End Sub

    ''' <summary>
    ''' Font and font-size changes share this handler and regenerate with the same arguments as the
    ''' background-path and colour handlers.
    ''' </summary>
    Private Sub RegenerateOnSelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFontSize.SelectedIndexChanged, cboFont.SelectedIndexChanged
        If Not _isBusy Then
            GenerateEbook(True, True)
        End If
    End Sub
    Private Sub OnRotate90Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRotate90.CheckedChanged
        ' chkRotate90 and chkRotate270 are mutually exclusive. _isSyncingOptions stops the handler
        ' of the box being unchecked here from regenerating a second time. It is cleared only after
        ' GenerateEbook returns.
        If Not _isSyncingOptions AndAlso Not _isBusy Then
            If chkRotate90.Checked Then
                _isSyncingOptions = True
                chkRotate270.Checked = False
            End If
            ' Any change of this box, checking or unchecking, returns the preview to page 1 before
            ' regenerating.
            _currentPage = 1
            GenerateEbook(True, False)
            _isSyncingOptions = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of OnRotate90Checked: checking this box unchecks chkRotate90 under _isSyncingOptions,
    ''' so only one regeneration runs.
    ''' </summary>
    Private Sub OnRotate270Checked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRotate270.CheckedChanged
        If Not _isSyncingOptions AndAlso Not _isBusy Then
            If chkRotate270.Checked Then
                _isSyncingOptions = True
                chkRotate90.Checked = False
            End If
            _currentPage = 1
            GenerateEbook(True, False)
            _isSyncingOptions = False
        End If
    End Sub
#End Region

#Region " Open File "
    Private Sub BrowseForInputFile(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        ' CheckFileExists makes the dialog itself refuse names of files that do not exist.
        Dim dlgOpen As New OpenFileDialog
        dlgOpen.CheckFileExists = True

        ' The filter offered depends on the _wordInstalled result taken when the form loaded.
        If _wordInstalled Then
            dlgOpen.Filter = StringDecoder.DecodeString(411402936)
        Else
            dlgOpen.Filter = StringDecoder.DecodeString(411403175)
        End If

        ' The dialog result is not read; a cancelled dialog leaves FileName empty, and the check
        ' below handles that case.
        dlgOpen.ShowDialog()

        If dlgOpen.FileName <> String.Empty Then
            AppStrings.DocumentText = String.Empty
            ' The chosen path becomes the current document path that RefreshControlStates works
            ' from.
            _currentPath = dlgOpen.FileName
            ' Choosing a new file clears the reload flag and the stored AppStrings.DocumentText
            ' before RefreshControlStates updates the controls.
            _needsFileReload = False
            RefreshControlStates()
        End If
    End Sub

#End Region
End Class
