<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFindAndReplace
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFindAndReplace))
        Me.FindWhatTextBox = New System.Windows.Forms.TextBox()
        Me.FindWhatLabel = New System.Windows.Forms.Label()
        Me.ReplaceWithLabel = New System.Windows.Forms.Label()
        Me.ReplaceWithTextBox = New System.Windows.Forms.TextBox()
        Me.MatchCaseCheckBox = New System.Windows.Forms.CheckBox()
        Me.ReplaceAllButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'FindWhatTextBox
        '
        Me.FindWhatTextBox.AccessibleDescription = Nothing
        Me.FindWhatTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.FindWhatTextBox, "txtFindWhat")
        Me.FindWhatTextBox.BackgroundImage = Nothing
        Me.FindWhatTextBox.Font = Nothing
        Me.FindWhatTextBox.Name = "txtFindWhat"
        '
        'FindWhatLabel
        '
        Me.FindWhatLabel.AccessibleDescription = Nothing
        Me.FindWhatLabel.AccessibleName = Nothing
        resources.ApplyResources(Me.FindWhatLabel, "Label1")
        Me.FindWhatLabel.Font = Nothing
        Me.FindWhatLabel.Name = "Label1"
        '
        'ReplaceWithLabel
        '
        Me.ReplaceWithLabel.AccessibleDescription = Nothing
        Me.ReplaceWithLabel.AccessibleName = Nothing
        resources.ApplyResources(Me.ReplaceWithLabel, "Label2")
        Me.ReplaceWithLabel.Font = Nothing
        Me.ReplaceWithLabel.Name = "Label2"
        '
        'ReplaceWithTextBox
        '
        Me.ReplaceWithTextBox.AccessibleDescription = Nothing
        Me.ReplaceWithTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.ReplaceWithTextBox, "txtReplaceWith")
        Me.ReplaceWithTextBox.BackgroundImage = Nothing
        Me.ReplaceWithTextBox.Font = Nothing
        Me.ReplaceWithTextBox.Name = "txtReplaceWith"
        '
        'MatchCaseCheckBox
        '
        Me.MatchCaseCheckBox.AccessibleDescription = Nothing
        Me.MatchCaseCheckBox.AccessibleName = Nothing
        resources.ApplyResources(Me.MatchCaseCheckBox, "chkMatchCase")
        Me.MatchCaseCheckBox.BackgroundImage = Nothing
        Me.MatchCaseCheckBox.Font = Nothing
        Me.MatchCaseCheckBox.Name = "chkMatchCase"
        Me.MatchCaseCheckBox.UseVisualStyleBackColor = True
        '
        'ReplaceAllButton
        '
        Me.ReplaceAllButton.AccessibleDescription = Nothing
        Me.ReplaceAllButton.AccessibleName = Nothing
        resources.ApplyResources(Me.ReplaceAllButton, "cmdReplaceAll")
        Me.ReplaceAllButton.BackgroundImage = Nothing
        Me.ReplaceAllButton.Font = Nothing
        Me.ReplaceAllButton.Name = "cmdReplaceAll"
        Me.ReplaceAllButton.UseVisualStyleBackColor = True
        '
        'frmFindAndReplace
        '
        Me.AcceptButton = Me.ReplaceAllButton
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.ReplaceAllButton)
        Me.Controls.Add(Me.MatchCaseCheckBox)
        Me.Controls.Add(Me.ReplaceWithLabel)
        Me.Controls.Add(Me.ReplaceWithTextBox)
        Me.Controls.Add(Me.FindWhatLabel)
        Me.Controls.Add(Me.FindWhatTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFindAndReplace"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FindWhatTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FindWhatLabel As System.Windows.Forms.Label
    Friend WithEvents ReplaceWithLabel As System.Windows.Forms.Label
    Friend WithEvents ReplaceWithTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MatchCaseCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ReplaceAllButton As System.Windows.Forms.Button
End Class
