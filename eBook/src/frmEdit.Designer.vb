<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEdit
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEdit))
        Me.DocumentTextBox = New System.Windows.Forms.TextBox()
        Me.OpenTemplateButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'DocumentTextBox
        '
        Me.DocumentTextBox.AccessibleDescription = Nothing
        Me.DocumentTextBox.AccessibleName = Nothing
        resources.ApplyResources(Me.DocumentTextBox, "txtDocument")
        Me.DocumentTextBox.BackgroundImage = Nothing
        Me.DocumentTextBox.Font = Nothing
        Me.DocumentTextBox.Name = "txtDocument"
        '
        'OpenTemplateButton
        '
        Me.OpenTemplateButton.AccessibleDescription = Nothing
        Me.OpenTemplateButton.AccessibleName = Nothing
        resources.ApplyResources(Me.OpenTemplateButton, "cmdOpenTemplate")
        Me.OpenTemplateButton.BackgroundImage = Nothing
        Me.OpenTemplateButton.Font = Nothing
        Me.OpenTemplateButton.Name = "cmdOpenTemplate"
        Me.OpenTemplateButton.UseVisualStyleBackColor = True
        '
        'frmEdit
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.OpenTemplateButton)
        Me.Controls.Add(Me.DocumentTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEdit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DocumentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OpenTemplateButton As System.Windows.Forms.Button
End Class
