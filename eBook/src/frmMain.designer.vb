Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.picPanel = New System.Windows.Forms.Panel
        Me.ThirdInfoLabel = New System.Windows.Forms.Label
        Me.FourthInfoLabel = New System.Windows.Forms.Label
        Me.SecondInfoLabel = New System.Windows.Forms.Label
        Me.FirstInfoLabel = New System.Windows.Forms.Label
        Me.DownPictureBox = New System.Windows.Forms.PictureBox
        Me.picUp = New System.Windows.Forms.PictureBox
        Me.lblLoading = New System.Windows.Forms.Label
        Me.picPreview = New System.Windows.Forms.PictureBox
        Me.BigWatchPictureBox = New System.Windows.Forms.PictureBox
        Me.lblURL = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.GroupPlayer = New System.Windows.Forms.GroupBox
        Me.mnuMP3Player = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ResetTemplateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ResetAllTemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForeColorLabel = New System.Windows.Forms.Label
        Me.BlackPictureBox = New System.Windows.Forms.PictureBox
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox
        Me.lblFilesize = New System.Windows.Forms.Label
        Me.cboMP3Maker = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboImageType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtScreenHeight = New System.Windows.Forms.TextBox
        Me.txtScreenWidth = New System.Windows.Forms.TextBox
        Me.cboMP3Player = New System.Windows.Forms.ComboBox
        Me.GroupPage = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboPagesPerFolder = New System.Windows.Forms.ComboBox
        Me.cmdConvert = New System.Windows.Forms.Button
        Me.cmdOpen = New System.Windows.Forms.Button
        Me.cmdCopyToPlayer = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.groupColors = New System.Windows.Forms.GroupBox
        Me.ColorPercentLabel = New System.Windows.Forms.Label
        Me.FooterPictureBox = New System.Windows.Forms.PictureBox
        Me.ForeColorTrackBar = New Dotnetrix.Controls.TrackBar
        Me.lblBackColor = New System.Windows.Forms.Label
        Me.lblForeColor = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupFont = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cboFontSize = New System.Windows.Forms.ComboBox
        Me.cboFont = New System.Windows.Forms.ComboBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.groupMargins = New System.Windows.Forms.GroupBox
        Me.MarginRightTextBox = New System.Windows.Forms.TextBox
        Me.RightMarginLabel = New System.Windows.Forms.Label
        Me.MarginBottomTextBox = New System.Windows.Forms.TextBox
        Me.BottomMarginLabel = New System.Windows.Forms.Label
        Me.MarginLeftTextBox = New System.Windows.Forms.TextBox
        Me.LeftMarginLabel = New System.Windows.Forms.Label
        Me.MarginTopTextBox = New System.Windows.Forms.TextBox
        Me.lblMarginTop = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cboEncoding = New System.Windows.Forms.ComboBox
        Me.GroupOrientation = New System.Windows.Forms.GroupBox
        Me.chkRightToLeft = New System.Windows.Forms.CheckBox
        Me.GroupReturns = New System.Windows.Forms.GroupBox
        Me.chkIgnoreEnters = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.groupJPEG = New System.Windows.Forms.GroupBox
        Me.lblJPEGQuality = New System.Windows.Forms.Label
        Me.trackJPEGQuality = New Dotnetrix.Controls.TrackBar
        Me.groupBackground = New System.Windows.Forms.GroupBox
        Me.cmdBrowseBackground = New System.Windows.Forms.Button
        Me.txtBackgroundImage = New System.Windows.Forms.TextBox
        Me.GroupImage = New System.Windows.Forms.GroupBox
        Me.chkAntialias = New System.Windows.Forms.CheckBox
        Me.chkRotate270 = New System.Windows.Forms.CheckBox
        Me.chkRotate90 = New System.Windows.Forms.CheckBox
        Me.chkPageNumbers = New System.Windows.Forms.CheckBox
        Me.chkInverse = New System.Windows.Forms.CheckBox
        Me.groupPNG = New System.Windows.Forms.GroupBox
        Me.chkCompressPNG = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.EmergencyGroupBox = New System.Windows.Forms.GroupBox
        Me.EmergencyLabel = New System.Windows.Forms.Label
        Me.cboEmergencyMode = New System.Windows.Forms.ComboBox
        Me.cmdEditDocument = New System.Windows.Forms.Button
        Me.ButtonDownPressedPictureBox = New System.Windows.Forms.PictureBox
        Me.ButtonDownPictureBox = New System.Windows.Forms.PictureBox
        Me.ButtonUpPressedPictureBox = New System.Windows.Forms.PictureBox
        Me.ButtonUpPictureBox = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.picPanel.SuspendLayout()
        CType(Me.DownPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BigWatchPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPlayer.SuspendLayout()
        Me.mnuMP3Player.SuspendLayout()
        CType(Me.BlackPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupPage.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.groupColors.SuspendLayout()
        CType(Me.FooterPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ForeColorTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupFont.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.groupMargins.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupOrientation.SuspendLayout()
        Me.GroupReturns.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.groupJPEG.SuspendLayout()
        CType(Me.trackJPEGQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBackground.SuspendLayout()
        Me.GroupImage.SuspendLayout()
        Me.groupPNG.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.EmergencyGroupBox.SuspendLayout()
        CType(Me.ButtonDownPressedPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonDownPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonUpPressedPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonUpPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, StringDecoder.DecodeString(411403718))
        Me.GroupBox1.Controls.Add(Me.picPanel)
        Me.GroupBox1.Controls.Add(Me.lblURL)
        Me.GroupBox1.Controls.Add(Me.ProgressBar)
        Me.GroupBox1.Name = StringDecoder.DecodeString(411403718)
        Me.GroupBox1.TabStop = False
        '
        'picPanel
        '
        Me.picPanel.Controls.Add(Me.ThirdInfoLabel)
        Me.picPanel.Controls.Add(Me.FourthInfoLabel)
        Me.picPanel.Controls.Add(Me.SecondInfoLabel)
        Me.picPanel.Controls.Add(Me.FirstInfoLabel)
        Me.picPanel.Controls.Add(Me.DownPictureBox)
        Me.picPanel.Controls.Add(Me.picUp)
        Me.picPanel.Controls.Add(Me.lblLoading)
        Me.picPanel.Controls.Add(Me.picPreview)
        Me.picPanel.Controls.Add(Me.BigWatchPictureBox)
        resources.ApplyResources(Me.picPanel, StringDecoder.DecodeString(411403737))
        Me.picPanel.Name = StringDecoder.DecodeString(411403737)
        '
        'ThirdInfoLabel
        '
        resources.ApplyResources(Me.ThirdInfoLabel, StringDecoder.DecodeString(411403752))
        Me.ThirdInfoLabel.Name = StringDecoder.DecodeString(411403752)
        '
        'FourthInfoLabel
        '
        resources.ApplyResources(Me.FourthInfoLabel, StringDecoder.DecodeString(411403766))
        Me.FourthInfoLabel.Name = StringDecoder.DecodeString(411403766)
        '
        'SecondInfoLabel
        '
        resources.ApplyResources(Me.SecondInfoLabel, StringDecoder.DecodeString(411403524))
        Me.SecondInfoLabel.Name = StringDecoder.DecodeString(411403524)
        '
        'FirstInfoLabel
        '
        resources.ApplyResources(Me.FirstInfoLabel, StringDecoder.DecodeString(411403538))
        Me.FirstInfoLabel.Name = StringDecoder.DecodeString(411403538)
        '
        'DownPictureBox
        '
        Me.DownPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.DownPictureBox.Image = ResourceAccess.frmButtonsAdv
        resources.ApplyResources(Me.DownPictureBox, StringDecoder.DecodeString(411403552))
        Me.DownPictureBox.Name = StringDecoder.DecodeString(411403552)
        Me.DownPictureBox.TabStop = False
        '
        'picUp
        '
        Me.picUp.BackColor = System.Drawing.Color.Transparent
        Me.picUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picUp.Image = ResourceAccess.txtPrevPage
        resources.ApplyResources(Me.picUp, StringDecoder.DecodeString(411403566))
        Me.picUp.Name = StringDecoder.DecodeString(411403566)
        Me.picUp.TabStop = False
        '
        'lblLoading
        '
        resources.ApplyResources(Me.lblLoading, StringDecoder.DecodeString(411403578))
        Me.lblLoading.BackColor = System.Drawing.Color.Black
        Me.lblLoading.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblLoading.Name = StringDecoder.DecodeString(411403578)
        '
        'picPreview
        '
        Me.picPreview.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.picPreview, StringDecoder.DecodeString(411403595))
        Me.picPreview.Name = StringDecoder.DecodeString(411403595)
        Me.picPreview.TabStop = False
        '
        'BigWatchPictureBox
        '
        Me.BigWatchPictureBox.Image = ResourceAccess.txtPageSettings
        resources.ApplyResources(Me.BigWatchPictureBox, StringDecoder.DecodeString(411403612))
        Me.BigWatchPictureBox.Name = StringDecoder.DecodeString(411403612)
        Me.BigWatchPictureBox.TabStop = False
        '
        'lblURL
        '
        resources.ApplyResources(Me.lblURL, StringDecoder.DecodeString(411403630))
        Me.lblURL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblURL.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblURL.Name = StringDecoder.DecodeString(411403630)
        '
        'ProgressBar
        '
        resources.ApplyResources(Me.ProgressBar, StringDecoder.DecodeString(411403643))
        Me.ProgressBar.Name = StringDecoder.DecodeString(411403643)
        '
        'GroupPlayer
        '
        Me.GroupPlayer.ContextMenuStrip = Me.mnuMP3Player
        Me.GroupPlayer.Controls.Add(Me.ForeColorLabel)
        Me.GroupPlayer.Controls.Add(Me.BlackPictureBox)
        Me.GroupPlayer.Controls.Add(Me.HeaderPictureBox)
        Me.GroupPlayer.Controls.Add(Me.lblFilesize)
        Me.GroupPlayer.Controls.Add(Me.cboMP3Maker)
        Me.GroupPlayer.Controls.Add(Me.Label3)
        Me.GroupPlayer.Controls.Add(Me.cboImageType)
        Me.GroupPlayer.Controls.Add(Me.Label1)
        Me.GroupPlayer.Controls.Add(Me.Label2)
        Me.GroupPlayer.Controls.Add(Me.txtScreenHeight)
        Me.GroupPlayer.Controls.Add(Me.txtScreenWidth)
        Me.GroupPlayer.Controls.Add(Me.cboMP3Player)
        Me.GroupPlayer.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.GroupPlayer, StringDecoder.DecodeString(411409037))
        Me.GroupPlayer.Name = StringDecoder.DecodeString(411409037)
        Me.GroupPlayer.TabStop = False
        '
        'mnuMP3Player
        '
        Me.mnuMP3Player.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetTemplateToolStripMenuItem, Me.ResetAllTemplatesToolStripMenuItem})
        Me.mnuMP3Player.Name = StringDecoder.DecodeString(411409055)
        resources.ApplyResources(Me.mnuMP3Player, StringDecoder.DecodeString(411409055))
        '
        'ResetTemplateToolStripMenuItem
        '
        Me.ResetTemplateToolStripMenuItem.Name = StringDecoder.DecodeString(411409074)
        resources.ApplyResources(Me.ResetTemplateToolStripMenuItem, StringDecoder.DecodeString(411409074))
        '
        'ResetAllTemplatesToolStripMenuItem
        '
        Me.ResetAllTemplatesToolStripMenuItem.Name = StringDecoder.DecodeString(411409111)
        resources.ApplyResources(Me.ResetAllTemplatesToolStripMenuItem, StringDecoder.DecodeString(411409111))
        '
        'ForeColorLabel
        '
        resources.ApplyResources(Me.ForeColorLabel, StringDecoder.DecodeString(411408896))
        Me.ForeColorLabel.Name = StringDecoder.DecodeString(411408896)
        '
        'BlackPictureBox
        '
        Me.BlackPictureBox.Image = ResourceAccess.Biblia_with_Author
        resources.ApplyResources(Me.BlackPictureBox, StringDecoder.DecodeString(411408910))
        Me.BlackPictureBox.Name = StringDecoder.DecodeString(411408910)
        Me.BlackPictureBox.TabStop = False
        '
        'HeaderPictureBox
        '
        Me.HeaderPictureBox.Image = ResourceAccess.txtPaliWord
        resources.ApplyResources(Me.HeaderPictureBox, StringDecoder.DecodeString(411408925))
        Me.HeaderPictureBox.Name = StringDecoder.DecodeString(411408925)
        Me.HeaderPictureBox.TabStop = False
        '
        'lblFilesize
        '
        resources.ApplyResources(Me.lblFilesize, StringDecoder.DecodeString(411408943))
        Me.lblFilesize.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblFilesize.Name = StringDecoder.DecodeString(411408943)
        '
        'cboMP3Maker
        '
        Me.cboMP3Maker.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMP3Maker.FormattingEnabled = True
        resources.ApplyResources(Me.cboMP3Maker, StringDecoder.DecodeString(411408961))
        Me.cboMP3Maker.Name = StringDecoder.DecodeString(411408961)
        Me.cboMP3Maker.Sorted = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, StringDecoder.DecodeString(411408979))
        Me.Label3.Name = StringDecoder.DecodeString(411408979)
        '
        'cboImageType
        '
        Me.cboImageType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImageType.FormattingEnabled = True
        resources.ApplyResources(Me.cboImageType, StringDecoder.DecodeString(411408998))
        Me.cboImageType.Name = StringDecoder.DecodeString(411408998)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, StringDecoder.DecodeString(411409017))
        Me.Label1.Name = StringDecoder.DecodeString(411409017)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, StringDecoder.DecodeString(411409295))
        Me.Label2.Name = StringDecoder.DecodeString(411409295)
        '
        'txtScreenHeight
        '
        resources.ApplyResources(Me.txtScreenHeight, StringDecoder.DecodeString(411409316))
        Me.txtScreenHeight.Name = StringDecoder.DecodeString(411409316)
        '
        'txtScreenWidth
        '
        resources.ApplyResources(Me.txtScreenWidth, StringDecoder.DecodeString(411409338))
        Me.txtScreenWidth.Name = StringDecoder.DecodeString(411409338)
        '
        'cboMP3Player
        '
        Me.cboMP3Player.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMP3Player.FormattingEnabled = True
        resources.ApplyResources(Me.cboMP3Player, StringDecoder.DecodeString(411409359))
        Me.cboMP3Player.Name = StringDecoder.DecodeString(411409359)
        Me.cboMP3Player.Sorted = True
        '
        'GroupPage
        '
        Me.GroupPage.Controls.Add(Me.Label4)
        Me.GroupPage.Controls.Add(Me.cboPagesPerFolder)
        resources.ApplyResources(Me.GroupPage, StringDecoder.DecodeString(411409378))
        Me.GroupPage.Name = StringDecoder.DecodeString(411409378)
        Me.GroupPage.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, StringDecoder.DecodeString(411404700))
        Me.Label4.Name = StringDecoder.DecodeString(411404700)
        '
        'cboPagesPerFolder
        '
        Me.cboPagesPerFolder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPagesPerFolder.FormattingEnabled = True
        resources.ApplyResources(Me.cboPagesPerFolder, StringDecoder.DecodeString(411409394))
        Me.cboPagesPerFolder.Name = StringDecoder.DecodeString(411409394)
        '
        'cmdConvert
        '
        resources.ApplyResources(Me.cmdConvert, StringDecoder.DecodeString(411409162))
        Me.cmdConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConvert.Name = StringDecoder.DecodeString(411409162)
        Me.cmdConvert.UseVisualStyleBackColor = True
        '
        'cmdOpen
        '
        resources.ApplyResources(Me.cmdOpen, StringDecoder.DecodeString(411409179))
        Me.cmdOpen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOpen.Name = StringDecoder.DecodeString(411409179)
        Me.cmdOpen.UseVisualStyleBackColor = True
        '
        'cmdCopyToPlayer
        '
        resources.ApplyResources(Me.cmdCopyToPlayer, StringDecoder.DecodeString(411409193))
        Me.cmdCopyToPlayer.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCopyToPlayer.Name = StringDecoder.DecodeString(411409193)
        Me.cmdCopyToPlayer.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, StringDecoder.DecodeString(411409215))
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Name = StringDecoder.DecodeString(411409215)
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.groupColors)
        Me.TabPage4.Controls.Add(Me.GroupFont)
        resources.ApplyResources(Me.TabPage4, StringDecoder.DecodeString(411409233))
        Me.TabPage4.Name = StringDecoder.DecodeString(411409233)
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'groupColors
        '
        Me.groupColors.Controls.Add(Me.ColorPercentLabel)
        Me.groupColors.Controls.Add(Me.FooterPictureBox)
        Me.groupColors.Controls.Add(Me.ForeColorTrackBar)
        Me.groupColors.Controls.Add(Me.lblBackColor)
        Me.groupColors.Controls.Add(Me.lblForeColor)
        Me.groupColors.Controls.Add(Me.Label7)
        Me.groupColors.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.groupColors, StringDecoder.DecodeString(411409248))
        Me.groupColors.Name = StringDecoder.DecodeString(411409248)
        Me.groupColors.TabStop = False
        '
        'ColorPercentLabel
        '
        resources.ApplyResources(Me.ColorPercentLabel, StringDecoder.DecodeString(411409266))
        Me.ColorPercentLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ColorPercentLabel.Name = StringDecoder.DecodeString(411409266)
        '
        'FooterPictureBox
        '
        Me.FooterPictureBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FooterPictureBox.Image = ResourceAccess.frmButtons
        resources.ApplyResources(Me.FooterPictureBox, StringDecoder.DecodeString(411408520))
        Me.FooterPictureBox.Name = StringDecoder.DecodeString(411408520)
        Me.FooterPictureBox.TabStop = False
        '
        'ForeColorTrackBar
        '
        resources.ApplyResources(Me.ForeColorTrackBar, StringDecoder.DecodeString(411408538))
        Me.ForeColorTrackBar.Maximum = 255
        Me.ForeColorTrackBar.Name = StringDecoder.DecodeString(411408538)
        Me.ForeColorTrackBar.TickFrequency = 10
        Me.ForeColorTrackBar.Value = 255
        '
        'lblBackColor
        '
        Me.lblBackColor.BackColor = System.Drawing.Color.White
        Me.lblBackColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lblBackColor, StringDecoder.DecodeString(411408562))
        Me.lblBackColor.Name = StringDecoder.DecodeString(411408562)
        '
        'lblForeColor
        '
        Me.lblForeColor.BackColor = System.Drawing.Color.Black
        Me.lblForeColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblForeColor.ForeColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.lblForeColor, StringDecoder.DecodeString(411408581))
        Me.lblForeColor.Name = StringDecoder.DecodeString(411408581)
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, StringDecoder.DecodeString(411408600))
        Me.Label7.Name = StringDecoder.DecodeString(411408600)
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, StringDecoder.DecodeString(411408613))
        Me.Label8.Name = StringDecoder.DecodeString(411408613)
        '
        'GroupFont
        '
        Me.GroupFont.Controls.Add(Me.Label6)
        Me.GroupFont.Controls.Add(Me.cboFontSize)
        Me.GroupFont.Controls.Add(Me.cboFont)
        resources.ApplyResources(Me.GroupFont, StringDecoder.DecodeString(411408626))
        Me.GroupFont.Name = StringDecoder.DecodeString(411408626)
        Me.GroupFont.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, StringDecoder.DecodeString(411404687))
        Me.Label6.Name = StringDecoder.DecodeString(411404687)
        '
        'cboFontSize
        '
        Me.cboFontSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontSize.FormattingEnabled = True
        resources.ApplyResources(Me.cboFontSize, StringDecoder.DecodeString(411408386))
        Me.cboFontSize.Name = StringDecoder.DecodeString(411408386)
        '
        'cboFont
        '
        Me.cboFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFont.FormattingEnabled = True
        resources.ApplyResources(Me.cboFont, StringDecoder.DecodeString(411408404))
        Me.cboFont.Name = StringDecoder.DecodeString(411408404)
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.groupMargins)
        resources.ApplyResources(Me.TabPage5, StringDecoder.DecodeString(411408418))
        Me.TabPage5.Name = StringDecoder.DecodeString(411408418)
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'groupMargins
        '
        Me.groupMargins.Controls.Add(Me.MarginRightTextBox)
        Me.groupMargins.Controls.Add(Me.RightMarginLabel)
        Me.groupMargins.Controls.Add(Me.MarginBottomTextBox)
        Me.groupMargins.Controls.Add(Me.BottomMarginLabel)
        Me.groupMargins.Controls.Add(Me.MarginLeftTextBox)
        Me.groupMargins.Controls.Add(Me.LeftMarginLabel)
        Me.groupMargins.Controls.Add(Me.MarginTopTextBox)
        Me.groupMargins.Controls.Add(Me.lblMarginTop)
        resources.ApplyResources(Me.groupMargins, StringDecoder.DecodeString(411408433))
        Me.groupMargins.Name = StringDecoder.DecodeString(411408433)
        Me.groupMargins.TabStop = False
        '
        'MarginRightTextBox
        '
        resources.ApplyResources(Me.MarginRightTextBox, StringDecoder.DecodeString(411408452))
        Me.MarginRightTextBox.Name = StringDecoder.DecodeString(411408452)
        '
        'RightMarginLabel
        '
        resources.ApplyResources(Me.RightMarginLabel, StringDecoder.DecodeString(411408473))
        Me.RightMarginLabel.Name = StringDecoder.DecodeString(411408473)
        '
        'MarginBottomTextBox
        '
        resources.ApplyResources(Me.MarginBottomTextBox, StringDecoder.DecodeString(411408486))
        Me.MarginBottomTextBox.Name = StringDecoder.DecodeString(411408486)
        '
        'BottomMarginLabel
        '
        resources.ApplyResources(Me.BottomMarginLabel, StringDecoder.DecodeString(411408508))
        Me.BottomMarginLabel.Name = StringDecoder.DecodeString(411408508)
        '
        'MarginLeftTextBox
        '
        resources.ApplyResources(Me.MarginLeftTextBox, StringDecoder.DecodeString(411408777))
        Me.MarginLeftTextBox.Name = StringDecoder.DecodeString(411408777)
        '
        'LeftMarginLabel
        '
        resources.ApplyResources(Me.LeftMarginLabel, StringDecoder.DecodeString(411408797))
        Me.LeftMarginLabel.Name = StringDecoder.DecodeString(411408797)
        '
        'MarginTopTextBox
        '
        resources.ApplyResources(Me.MarginTopTextBox, StringDecoder.DecodeString(411408810))
        Me.MarginTopTextBox.Name = StringDecoder.DecodeString(411408810)
        '
        'lblMarginTop
        '
        resources.ApplyResources(Me.lblMarginTop, StringDecoder.DecodeString(411408829))
        Me.lblMarginTop.Name = StringDecoder.DecodeString(411408829)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupOrientation)
        Me.TabPage2.Controls.Add(Me.GroupReturns)
        resources.ApplyResources(Me.TabPage2, StringDecoder.DecodeString(411408842))
        Me.TabPage2.Name = StringDecoder.DecodeString(411408842)
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.cboEncoding)
        resources.ApplyResources(Me.GroupBox11, StringDecoder.DecodeString(411408857))
        Me.GroupBox11.Name = StringDecoder.DecodeString(411408857)
        Me.GroupBox11.TabStop = False
        '
        'cboEncoding
        '
        Me.cboEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEncoding.FormattingEnabled = True
        resources.ApplyResources(Me.cboEncoding, StringDecoder.DecodeString(411408873))
        Me.cboEncoding.Name = StringDecoder.DecodeString(411408873)
        '
        'GroupOrientation
        '
        Me.GroupOrientation.Controls.Add(Me.chkRightToLeft)
        resources.ApplyResources(Me.GroupOrientation, StringDecoder.DecodeString(411408891))
        Me.GroupOrientation.Name = StringDecoder.DecodeString(411408891)
        Me.GroupOrientation.TabStop = False
        '
        'chkRightToLeft
        '
        resources.ApplyResources(Me.chkRightToLeft, StringDecoder.DecodeString(411408658))
        Me.chkRightToLeft.Name = StringDecoder.DecodeString(411408658)
        Me.chkRightToLeft.UseVisualStyleBackColor = True
        '
        'GroupReturns
        '
        Me.GroupReturns.Controls.Add(Me.chkIgnoreEnters)
        resources.ApplyResources(Me.GroupReturns, StringDecoder.DecodeString(411408679))
        Me.GroupReturns.Name = StringDecoder.DecodeString(411408679)
        Me.GroupReturns.TabStop = False
        '
        'chkIgnoreEnters
        '
        resources.ApplyResources(Me.chkIgnoreEnters, StringDecoder.DecodeString(411408698))
        Me.chkIgnoreEnters.Checked = True
        Me.chkIgnoreEnters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIgnoreEnters.Name = StringDecoder.DecodeString(411408698)
        Me.chkIgnoreEnters.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.groupJPEG)
        Me.TabPage1.Controls.Add(Me.groupBackground)
        Me.TabPage1.Controls.Add(Me.GroupImage)
        Me.TabPage1.Controls.Add(Me.groupPNG)
        resources.ApplyResources(Me.TabPage1, StringDecoder.DecodeString(411408720))
        Me.TabPage1.Name = StringDecoder.DecodeString(411408720)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'groupJPEG
        '
        Me.groupJPEG.Controls.Add(Me.lblJPEGQuality)
        Me.groupJPEG.Controls.Add(Me.trackJPEGQuality)
        resources.ApplyResources(Me.groupJPEG, StringDecoder.DecodeString(411408735))
        Me.groupJPEG.Name = StringDecoder.DecodeString(411408735)
        Me.groupJPEG.TabStop = False
        '
        'lblJPEGQuality
        '
        Me.lblJPEGQuality.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        resources.ApplyResources(Me.lblJPEGQuality, StringDecoder.DecodeString(411408751))
        Me.lblJPEGQuality.Name = StringDecoder.DecodeString(411408751)
        '
        'trackJPEGQuality
        '
        resources.ApplyResources(Me.trackJPEGQuality, StringDecoder.DecodeString(411410052))
        Me.trackJPEGQuality.Maximum = 100
        Me.trackJPEGQuality.Minimum = 1
        Me.trackJPEGQuality.Name = StringDecoder.DecodeString(411410052)
        Me.trackJPEGQuality.TickFrequency = 10
        Me.trackJPEGQuality.Value = 1
        '
        'groupBackground
        '
        Me.groupBackground.Controls.Add(Me.cmdBrowseBackground)
        Me.groupBackground.Controls.Add(Me.txtBackgroundImage)
        resources.ApplyResources(Me.groupBackground, StringDecoder.DecodeString(411410075))
        Me.groupBackground.Name = StringDecoder.DecodeString(411410075)
        Me.groupBackground.TabStop = False
        '
        'cmdBrowseBackground
        '
        resources.ApplyResources(Me.cmdBrowseBackground, StringDecoder.DecodeString(411410097))
        Me.cmdBrowseBackground.Name = StringDecoder.DecodeString(411410097)
        Me.cmdBrowseBackground.UseVisualStyleBackColor = True
        '
        'txtBackgroundImage
        '
        resources.ApplyResources(Me.txtBackgroundImage, StringDecoder.DecodeString(411410123))
        Me.txtBackgroundImage.Name = StringDecoder.DecodeString(411410123)
        '
        'GroupImage
        '
        Me.GroupImage.Controls.Add(Me.chkAntialias)
        Me.GroupImage.Controls.Add(Me.chkRotate270)
        Me.GroupImage.Controls.Add(Me.chkRotate90)
        Me.GroupImage.Controls.Add(Me.chkPageNumbers)
        Me.GroupImage.Controls.Add(Me.chkInverse)
        resources.ApplyResources(Me.GroupImage, StringDecoder.DecodeString(411410148))
        Me.GroupImage.Name = StringDecoder.DecodeString(411410148)
        Me.GroupImage.TabStop = False
        '
        'chkAntialias
        '
        resources.ApplyResources(Me.chkAntialias, StringDecoder.DecodeString(411410165))
        Me.chkAntialias.Checked = True
        Me.chkAntialias.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAntialias.Name = StringDecoder.DecodeString(411410165)
        Me.chkAntialias.UseVisualStyleBackColor = True
        '
        'chkRotate270
        '
        resources.ApplyResources(Me.chkRotate270, StringDecoder.DecodeString(411409928))
        Me.chkRotate270.Name = StringDecoder.DecodeString(411409928)
        Me.chkRotate270.UseVisualStyleBackColor = True
        '
        'chkRotate90
        '
        resources.ApplyResources(Me.chkRotate90, StringDecoder.DecodeString(411409947))
        Me.chkRotate90.Name = StringDecoder.DecodeString(411409947)
        Me.chkRotate90.UseVisualStyleBackColor = True
        '
        'chkPageNumbers
        '
        resources.ApplyResources(Me.chkPageNumbers, StringDecoder.DecodeString(411409965))
        Me.chkPageNumbers.Name = StringDecoder.DecodeString(411409965)
        Me.chkPageNumbers.UseVisualStyleBackColor = True
        '
        'chkInverse
        '
        resources.ApplyResources(Me.chkInverse, StringDecoder.DecodeString(411409986))
        Me.chkInverse.Name = StringDecoder.DecodeString(411409986)
        Me.chkInverse.UseVisualStyleBackColor = True
        '
        'groupPNG
        '
        Me.groupPNG.Controls.Add(Me.chkCompressPNG)
        resources.ApplyResources(Me.groupPNG, StringDecoder.DecodeString(411410003))
        Me.groupPNG.Name = StringDecoder.DecodeString(411410003)
        Me.groupPNG.TabStop = False
        '
        'chkCompressPNG
        '
        resources.ApplyResources(Me.chkCompressPNG, StringDecoder.DecodeString(411410018))
        Me.chkCompressPNG.Name = StringDecoder.DecodeString(411410018)
        Me.chkCompressPNG.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.EmergencyGroupBox)
        Me.TabPage3.Controls.Add(Me.GroupPage)
        resources.ApplyResources(Me.TabPage3, StringDecoder.DecodeString(411410039))
        Me.TabPage3.Name = StringDecoder.DecodeString(411410039)
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'EmergencyGroupBox
        '
        Me.EmergencyGroupBox.Controls.Add(Me.EmergencyLabel)
        Me.EmergencyGroupBox.Controls.Add(Me.cboEmergencyMode)
        resources.ApplyResources(Me.EmergencyGroupBox, StringDecoder.DecodeString(411410310))
        Me.EmergencyGroupBox.Name = StringDecoder.DecodeString(411410310)
        Me.EmergencyGroupBox.TabStop = False
        '
        'EmergencyLabel
        '
        resources.ApplyResources(Me.EmergencyLabel, StringDecoder.DecodeString(411410331))
        Me.EmergencyLabel.Name = StringDecoder.DecodeString(411410331)
        '
        'cboEmergencyMode
        '
        Me.cboEmergencyMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmergencyMode.FormattingEnabled = True
        resources.ApplyResources(Me.cboEmergencyMode, StringDecoder.DecodeString(411410344))
        Me.cboEmergencyMode.Name = StringDecoder.DecodeString(411410344)
        '
        'cmdEditDocument
        '
        resources.ApplyResources(Me.cmdEditDocument, StringDecoder.DecodeString(411410367))
        Me.cmdEditDocument.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdEditDocument.Name = StringDecoder.DecodeString(411410367)
        Me.cmdEditDocument.UseVisualStyleBackColor = True
        '
        'ButtonDownPressedPictureBox
        '
        Me.ButtonDownPressedPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDownPressedPictureBox.Image = ResourceAccess.frmButtonsSave
        resources.ApplyResources(Me.ButtonDownPressedPictureBox, StringDecoder.DecodeString(411410389))
        Me.ButtonDownPressedPictureBox.Name = StringDecoder.DecodeString(411410389)
        Me.ButtonDownPressedPictureBox.TabStop = False
        '
        'ButtonDownPictureBox
        '
        Me.ButtonDownPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDownPictureBox.Image = ResourceAccess.txtAbbrevAll
        resources.ApplyResources(Me.ButtonDownPictureBox, StringDecoder.DecodeString(411410416))
        Me.ButtonDownPictureBox.Name = StringDecoder.DecodeString(411410416)
        Me.ButtonDownPictureBox.TabStop = False
        '
        'ButtonUpPressedPictureBox
        '
        Me.ButtonUpPressedPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonUpPressedPictureBox.Image = ResourceAccess.smlPali
        resources.ApplyResources(Me.ButtonUpPressedPictureBox, StringDecoder.DecodeString(411410180))
        Me.ButtonUpPressedPictureBox.Name = StringDecoder.DecodeString(411410180)
        Me.ButtonUpPressedPictureBox.TabStop = False
        '
        'ButtonUpPictureBox
        '
        Me.ButtonUpPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonUpPictureBox.Image = ResourceAccess.smlJata
        resources.ApplyResources(Me.ButtonUpPictureBox, StringDecoder.DecodeString(411410205))
        Me.ButtonUpPictureBox.Name = StringDecoder.DecodeString(411410205)
        Me.ButtonUpPictureBox.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = ResourceAccess.ebUnknown
        resources.ApplyResources(Me.PictureBox3, StringDecoder.DecodeString(411410223))
        Me.PictureBox3.Name = StringDecoder.DecodeString(411410223)
        Me.PictureBox3.TabStop = False
        '
        'frmMain
        '
        Me.AcceptButton = Me.cmdOpen
        Me.AllowDrop = True
        resources.ApplyResources(Me, StringDecoder.DecodeString(411404387))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ButtonDownPressedPictureBox)
        Me.Controls.Add(Me.ButtonDownPictureBox)
        Me.Controls.Add(Me.ButtonUpPressedPictureBox)
        Me.Controls.Add(Me.ButtonUpPictureBox)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.cmdEditDocument)
        Me.Controls.Add(Me.GroupPlayer)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.cmdCopyToPlayer)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdOpen)
        Me.Controls.Add(Me.cmdConvert)
        Me.ForeColor = System.Drawing.Color.Gray
        Me.KeyPreview = True
        Me.Name = StringDecoder.DecodeString(411410238)
        Me.GroupBox1.ResumeLayout(False)
        Me.picPanel.ResumeLayout(False)
        Me.picPanel.PerformLayout()
        CType(Me.DownPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BigWatchPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPlayer.ResumeLayout(False)
        Me.GroupPlayer.PerformLayout()
        Me.mnuMP3Player.ResumeLayout(False)
        CType(Me.BlackPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupPage.ResumeLayout(False)
        Me.GroupPage.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.groupColors.ResumeLayout(False)
        Me.groupColors.PerformLayout()
        CType(Me.FooterPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ForeColorTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupFont.ResumeLayout(False)
        Me.GroupFont.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.groupMargins.ResumeLayout(False)
        Me.groupMargins.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupOrientation.ResumeLayout(False)
        Me.GroupOrientation.PerformLayout()
        Me.GroupReturns.ResumeLayout(False)
        Me.GroupReturns.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.groupJPEG.ResumeLayout(False)
        Me.groupJPEG.PerformLayout()
        CType(Me.trackJPEGQuality, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBackground.ResumeLayout(False)
        Me.groupBackground.PerformLayout()
        Me.GroupImage.ResumeLayout(False)
        Me.GroupImage.PerformLayout()
        Me.groupPNG.ResumeLayout(False)
        Me.groupPNG.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.EmergencyGroupBox.ResumeLayout(False)
        Me.EmergencyGroupBox.PerformLayout()
        CType(Me.ButtonDownPressedPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonDownPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonUpPressedPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonUpPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
