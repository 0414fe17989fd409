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
        Me.PicturePanel = New System.Windows.Forms.Panel
        Me.ThirdInfoLabel = New System.Windows.Forms.Label
        Me.FourthInfoLabel = New System.Windows.Forms.Label
        Me.SecondInfoLabel = New System.Windows.Forms.Label
        Me.FirstInfoLabel = New System.Windows.Forms.Label
        Me.DownPictureBox = New System.Windows.Forms.PictureBox
        Me.UpPictureBox = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.PreviewPictureBox = New System.Windows.Forms.PictureBox
        Me.BigWatchPictureBox = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ForeColorLabel = New System.Windows.Forms.Label
        Me.BlackPictureBox = New System.Windows.Forms.PictureBox
        Me.HeaderPictureBox = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.ColorPercentLabel = New System.Windows.Forms.Label
        Me.FooterPictureBox = New System.Windows.Forms.PictureBox
        Me.ForeColorTrackBar = New Dotnetrix.Controls.TrackBar
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.ComboBox5 = New System.Windows.Forms.ComboBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.RightMarginLabel = New System.Windows.Forms.Label
        Me.MarginBottomTextBox = New System.Windows.Forms.TextBox
        Me.BottomMarginLabel = New System.Windows.Forms.Label
        Me.MarginLeftTextBox = New System.Windows.Forms.TextBox
        Me.LeftMarginLabel = New System.Windows.Forms.Label
        Me.MarginTopTextBox = New System.Windows.Forms.TextBox
        Me.TopMarginLabel = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.CheckBox7 = New System.Windows.Forms.CheckBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.CheckBox6 = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TrackBar1 = New Dotnetrix.Controls.TrackBar
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.CheckBox4 = New System.Windows.Forms.CheckBox
        Me.CheckBox5 = New System.Windows.Forms.CheckBox
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.CheckBox8 = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.EmergencyGroupBox = New System.Windows.Forms.GroupBox
        Me.EmergencyLabel = New System.Windows.Forms.Label
        Me.EmergencyModeComboBox = New System.Windows.Forms.ComboBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.ButtonDownPressedPictureBox = New System.Windows.Forms.PictureBox
        Me.ButtonDownPictureBox = New System.Windows.Forms.PictureBox
        Me.ButtonUpPressedPictureBox = New System.Windows.Forms.PictureBox
        Me.ButtonUpPictureBox = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.PicturePanel.SuspendLayout()
        CType(Me.DownPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UpPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BigWatchPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.BlackPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.FooterPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ForeColorTrackBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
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
        Me.GroupBox1.Controls.Add(Me.PicturePanel)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.ProgressBar1)
        Me.GroupBox1.Name = StringDecoder.DecodeString(411403718)
        Me.GroupBox1.TabStop = False
        '
        'PicturePanel
        '
        Me.PicturePanel.Controls.Add(Me.ThirdInfoLabel)
        Me.PicturePanel.Controls.Add(Me.FourthInfoLabel)
        Me.PicturePanel.Controls.Add(Me.SecondInfoLabel)
        Me.PicturePanel.Controls.Add(Me.FirstInfoLabel)
        Me.PicturePanel.Controls.Add(Me.DownPictureBox)
        Me.PicturePanel.Controls.Add(Me.UpPictureBox)
        Me.PicturePanel.Controls.Add(Me.Label5)
        Me.PicturePanel.Controls.Add(Me.PreviewPictureBox)
        Me.PicturePanel.Controls.Add(Me.BigWatchPictureBox)
        resources.ApplyResources(Me.PicturePanel, StringDecoder.DecodeString(411403737))
        Me.PicturePanel.Name = StringDecoder.DecodeString(411403737)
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
        'UpPictureBox
        '
        Me.UpPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.UpPictureBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UpPictureBox.Image = ResourceAccess.txtPrevPage
        resources.ApplyResources(Me.UpPictureBox, StringDecoder.DecodeString(411403566))
        Me.UpPictureBox.Name = StringDecoder.DecodeString(411403566)
        Me.UpPictureBox.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, StringDecoder.DecodeString(411403578))
        Me.Label5.BackColor = System.Drawing.Color.Black
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label5.Name = StringDecoder.DecodeString(411403578)
        '
        'PreviewPictureBox
        '
        Me.PreviewPictureBox.BackColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.PreviewPictureBox, StringDecoder.DecodeString(411403595))
        Me.PreviewPictureBox.Name = StringDecoder.DecodeString(411403595)
        Me.PreviewPictureBox.TabStop = False
        '
        'BigWatchPictureBox
        '
        Me.BigWatchPictureBox.Image = ResourceAccess.txtPageSettings
        resources.ApplyResources(Me.BigWatchPictureBox, StringDecoder.DecodeString(411403612))
        Me.BigWatchPictureBox.Name = StringDecoder.DecodeString(411403612)
        Me.BigWatchPictureBox.TabStop = False
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, StringDecoder.DecodeString(411403630))
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label11.Name = StringDecoder.DecodeString(411403630)
        '
        'ProgressBar1
        '
        resources.ApplyResources(Me.ProgressBar1, StringDecoder.DecodeString(411403643))
        Me.ProgressBar1.Name = StringDecoder.DecodeString(411403643)
        '
        'GroupBox2
        '
        Me.GroupBox2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.GroupBox2.Controls.Add(Me.ForeColorLabel)
        Me.GroupBox2.Controls.Add(Me.BlackPictureBox)
        Me.GroupBox2.Controls.Add(Me.HeaderPictureBox)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.ComboBox6)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.ComboBox2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.ComboBox1)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        resources.ApplyResources(Me.GroupBox2, StringDecoder.DecodeString(411409037))
        Me.GroupBox2.Name = StringDecoder.DecodeString(411409037)
        Me.GroupBox2.TabStop = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2})
        Me.ContextMenuStrip1.Name = StringDecoder.DecodeString(411409055)
        resources.ApplyResources(Me.ContextMenuStrip1, StringDecoder.DecodeString(411409055))
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = StringDecoder.DecodeString(411409074)
        resources.ApplyResources(Me.ToolStripMenuItem1, StringDecoder.DecodeString(411409074))
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = StringDecoder.DecodeString(411409111)
        resources.ApplyResources(Me.ToolStripMenuItem2, StringDecoder.DecodeString(411409111))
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
        'Label13
        '
        resources.ApplyResources(Me.Label13, StringDecoder.DecodeString(411408943))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Name = StringDecoder.DecodeString(411408943)
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox6, StringDecoder.DecodeString(411408961))
        Me.ComboBox6.Name = StringDecoder.DecodeString(411408961)
        Me.ComboBox6.Sorted = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, StringDecoder.DecodeString(411408979))
        Me.Label3.Name = StringDecoder.DecodeString(411408979)
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox2, StringDecoder.DecodeString(411408998))
        Me.ComboBox2.Name = StringDecoder.DecodeString(411408998)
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
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, StringDecoder.DecodeString(411409316))
        Me.TextBox1.Name = StringDecoder.DecodeString(411409316)
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, StringDecoder.DecodeString(411409338))
        Me.TextBox2.Name = StringDecoder.DecodeString(411409338)
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox1, StringDecoder.DecodeString(411409359))
        Me.ComboBox1.Name = StringDecoder.DecodeString(411409359)
        Me.ComboBox1.Sorted = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.ComboBox3)
        resources.ApplyResources(Me.GroupBox3, StringDecoder.DecodeString(411409378))
        Me.GroupBox3.Name = StringDecoder.DecodeString(411409378)
        Me.GroupBox3.TabStop = False
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, StringDecoder.DecodeString(411404700))
        Me.Label4.Name = StringDecoder.DecodeString(411404700)
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox3, StringDecoder.DecodeString(411409394))
        Me.ComboBox3.Name = StringDecoder.DecodeString(411409394)
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, StringDecoder.DecodeString(411409162))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Name = StringDecoder.DecodeString(411409162)
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, StringDecoder.DecodeString(411409179))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Name = StringDecoder.DecodeString(411409179)
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, StringDecoder.DecodeString(411409193))
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Name = StringDecoder.DecodeString(411409193)
        Me.Button3.UseVisualStyleBackColor = True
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
        Me.TabPage4.Controls.Add(Me.GroupBox8)
        Me.TabPage4.Controls.Add(Me.GroupBox7)
        resources.ApplyResources(Me.TabPage4, StringDecoder.DecodeString(411409233))
        Me.TabPage4.Name = StringDecoder.DecodeString(411409233)
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ColorPercentLabel)
        Me.GroupBox8.Controls.Add(Me.FooterPictureBox)
        Me.GroupBox8.Controls.Add(Me.ForeColorTrackBar)
        Me.GroupBox8.Controls.Add(Me.Label10)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.Label8)
        resources.ApplyResources(Me.GroupBox8, StringDecoder.DecodeString(411409248))
        Me.GroupBox8.Name = StringDecoder.DecodeString(411409248)
        Me.GroupBox8.TabStop = False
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
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label10, StringDecoder.DecodeString(411408562))
        Me.Label10.Name = StringDecoder.DecodeString(411408562)
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        resources.ApplyResources(Me.Label9, StringDecoder.DecodeString(411408581))
        Me.Label9.Name = StringDecoder.DecodeString(411408581)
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
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label6)
        Me.GroupBox7.Controls.Add(Me.ComboBox4)
        Me.GroupBox7.Controls.Add(Me.ComboBox5)
        resources.ApplyResources(Me.GroupBox7, StringDecoder.DecodeString(411408626))
        Me.GroupBox7.Name = StringDecoder.DecodeString(411408626)
        Me.GroupBox7.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, StringDecoder.DecodeString(411404687))
        Me.Label6.Name = StringDecoder.DecodeString(411404687)
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox4, StringDecoder.DecodeString(411408386))
        Me.ComboBox4.Name = StringDecoder.DecodeString(411408386)
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox5, StringDecoder.DecodeString(411408404))
        Me.ComboBox5.Name = StringDecoder.DecodeString(411408404)
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.GroupBox13)
        resources.ApplyResources(Me.TabPage5, StringDecoder.DecodeString(411408418))
        Me.TabPage5.Name = StringDecoder.DecodeString(411408418)
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TextBox4)
        Me.GroupBox13.Controls.Add(Me.RightMarginLabel)
        Me.GroupBox13.Controls.Add(Me.MarginBottomTextBox)
        Me.GroupBox13.Controls.Add(Me.BottomMarginLabel)
        Me.GroupBox13.Controls.Add(Me.MarginLeftTextBox)
        Me.GroupBox13.Controls.Add(Me.LeftMarginLabel)
        Me.GroupBox13.Controls.Add(Me.MarginTopTextBox)
        Me.GroupBox13.Controls.Add(Me.TopMarginLabel)
        resources.ApplyResources(Me.GroupBox13, StringDecoder.DecodeString(411408433))
        Me.GroupBox13.Name = StringDecoder.DecodeString(411408433)
        Me.GroupBox13.TabStop = False
        '
        'TextBox4
        '
        resources.ApplyResources(Me.TextBox4, StringDecoder.DecodeString(411408452))
        Me.TextBox4.Name = StringDecoder.DecodeString(411408452)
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
        'TopMarginLabel
        '
        resources.ApplyResources(Me.TopMarginLabel, StringDecoder.DecodeString(411408829))
        Me.TopMarginLabel.Name = StringDecoder.DecodeString(411408829)
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox6)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        resources.ApplyResources(Me.TabPage2, StringDecoder.DecodeString(411408842))
        Me.TabPage2.Name = StringDecoder.DecodeString(411408842)
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.ComboBox7)
        resources.ApplyResources(Me.GroupBox11, StringDecoder.DecodeString(411408857))
        Me.GroupBox11.Name = StringDecoder.DecodeString(411408857)
        Me.GroupBox11.TabStop = False
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        resources.ApplyResources(Me.ComboBox7, StringDecoder.DecodeString(411408873))
        Me.ComboBox7.Name = StringDecoder.DecodeString(411408873)
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CheckBox7)
        resources.ApplyResources(Me.GroupBox6, StringDecoder.DecodeString(411408891))
        Me.GroupBox6.Name = StringDecoder.DecodeString(411408891)
        Me.GroupBox6.TabStop = False
        '
        'CheckBox7
        '
        resources.ApplyResources(Me.CheckBox7, StringDecoder.DecodeString(411408658))
        Me.CheckBox7.Name = StringDecoder.DecodeString(411408658)
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox6)
        resources.ApplyResources(Me.GroupBox5, StringDecoder.DecodeString(411408679))
        Me.GroupBox5.Name = StringDecoder.DecodeString(411408679)
        Me.GroupBox5.TabStop = False
        '
        'CheckBox6
        '
        resources.ApplyResources(Me.CheckBox6, StringDecoder.DecodeString(411408698))
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Name = StringDecoder.DecodeString(411408698)
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox10)
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox12)
        resources.ApplyResources(Me.TabPage1, StringDecoder.DecodeString(411408720))
        Me.TabPage1.Name = StringDecoder.DecodeString(411408720)
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label12)
        Me.GroupBox10.Controls.Add(Me.TrackBar1)
        resources.ApplyResources(Me.GroupBox10, StringDecoder.DecodeString(411408735))
        Me.GroupBox10.Name = StringDecoder.DecodeString(411408735)
        Me.GroupBox10.TabStop = False
        '
        'Label12
        '
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        resources.ApplyResources(Me.Label12, StringDecoder.DecodeString(411408751))
        Me.Label12.Name = StringDecoder.DecodeString(411408751)
        '
        'TrackBar1
        '
        resources.ApplyResources(Me.TrackBar1, StringDecoder.DecodeString(411410052))
        Me.TrackBar1.Maximum = 100
        Me.TrackBar1.Minimum = 1
        Me.TrackBar1.Name = StringDecoder.DecodeString(411410052)
        Me.TrackBar1.TickFrequency = 10
        Me.TrackBar1.Value = 1
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Button4)
        Me.GroupBox9.Controls.Add(Me.TextBox3)
        resources.ApplyResources(Me.GroupBox9, StringDecoder.DecodeString(411410075))
        Me.GroupBox9.Name = StringDecoder.DecodeString(411410075)
        Me.GroupBox9.TabStop = False
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, StringDecoder.DecodeString(411410097))
        Me.Button4.Name = StringDecoder.DecodeString(411410097)
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        resources.ApplyResources(Me.TextBox3, StringDecoder.DecodeString(411410123))
        Me.TextBox3.Name = StringDecoder.DecodeString(411410123)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.CheckBox1)
        Me.GroupBox4.Controls.Add(Me.CheckBox2)
        Me.GroupBox4.Controls.Add(Me.CheckBox3)
        Me.GroupBox4.Controls.Add(Me.CheckBox4)
        Me.GroupBox4.Controls.Add(Me.CheckBox5)
        resources.ApplyResources(Me.GroupBox4, StringDecoder.DecodeString(411410148))
        Me.GroupBox4.Name = StringDecoder.DecodeString(411410148)
        Me.GroupBox4.TabStop = False
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, StringDecoder.DecodeString(411410165))
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Name = StringDecoder.DecodeString(411410165)
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'CheckBox2
        '
        resources.ApplyResources(Me.CheckBox2, StringDecoder.DecodeString(411409928))
        Me.CheckBox2.Name = StringDecoder.DecodeString(411409928)
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'CheckBox3
        '
        resources.ApplyResources(Me.CheckBox3, StringDecoder.DecodeString(411409947))
        Me.CheckBox3.Name = StringDecoder.DecodeString(411409947)
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        resources.ApplyResources(Me.CheckBox4, StringDecoder.DecodeString(411409965))
        Me.CheckBox4.Name = StringDecoder.DecodeString(411409965)
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'CheckBox5
        '
        resources.ApplyResources(Me.CheckBox5, StringDecoder.DecodeString(411409986))
        Me.CheckBox5.Name = StringDecoder.DecodeString(411409986)
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.CheckBox8)
        resources.ApplyResources(Me.GroupBox12, StringDecoder.DecodeString(411410003))
        Me.GroupBox12.Name = StringDecoder.DecodeString(411410003)
        Me.GroupBox12.TabStop = False
        '
        'CheckBox8
        '
        resources.ApplyResources(Me.CheckBox8, StringDecoder.DecodeString(411410018))
        Me.CheckBox8.Name = StringDecoder.DecodeString(411410018)
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.EmergencyGroupBox)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.TabPage3, StringDecoder.DecodeString(411410039))
        Me.TabPage3.Name = StringDecoder.DecodeString(411410039)
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'EmergencyGroupBox
        '
        Me.EmergencyGroupBox.Controls.Add(Me.EmergencyLabel)
        Me.EmergencyGroupBox.Controls.Add(Me.EmergencyModeComboBox)
        resources.ApplyResources(Me.EmergencyGroupBox, StringDecoder.DecodeString(411410310))
        Me.EmergencyGroupBox.Name = StringDecoder.DecodeString(411410310)
        Me.EmergencyGroupBox.TabStop = False
        '
        'EmergencyLabel
        '
        resources.ApplyResources(Me.EmergencyLabel, StringDecoder.DecodeString(411410331))
        Me.EmergencyLabel.Name = StringDecoder.DecodeString(411410331)
        '
        'EmergencyModeComboBox
        '
        Me.EmergencyModeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.EmergencyModeComboBox.FormattingEnabled = True
        resources.ApplyResources(Me.EmergencyModeComboBox, StringDecoder.DecodeString(411410344))
        Me.EmergencyModeComboBox.Name = StringDecoder.DecodeString(411410344)
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, StringDecoder.DecodeString(411410367))
        Me.Button5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button5.Name = StringDecoder.DecodeString(411410367)
        Me.Button5.UseVisualStyleBackColor = True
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
        Me.AcceptButton = Me.Button2
        Me.AllowDrop = True
        resources.ApplyResources(Me, StringDecoder.DecodeString(411404387))
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ButtonDownPressedPictureBox)
        Me.Controls.Add(Me.ButtonDownPictureBox)
        Me.Controls.Add(Me.ButtonUpPressedPictureBox)
        Me.Controls.Add(Me.ButtonUpPictureBox)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.ForeColor = System.Drawing.Color.Gray
        Me.KeyPreview = True
        Me.Name = StringDecoder.DecodeString(411410238)
        Me.GroupBox1.ResumeLayout(False)
        Me.PicturePanel.ResumeLayout(False)
        Me.PicturePanel.PerformLayout()
        CType(Me.DownPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UpPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PreviewPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BigWatchPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.BlackPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.FooterPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ForeColorTrackBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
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
