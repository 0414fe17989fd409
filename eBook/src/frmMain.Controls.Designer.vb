Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents marginRightTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblMarginBottom As System.Windows.Forms.Label
    Friend WithEvents marginBottomTextBox As System.Windows.Forms.TextBox
    Friend WithEvents bottomMarginLabel As System.Windows.Forms.Label
    Friend WithEvents marginLeftTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblMarginTop As System.Windows.Forms.Label
    Friend WithEvents marginTopTextBox As System.Windows.Forms.TextBox
    Friend WithEvents picPanel As System.Windows.Forms.Panel
    Friend WithEvents picPreview As System.Windows.Forms.PictureBox
    Friend WithEvents headerPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents emergencyGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents emergencyLabel As System.Windows.Forms.Label
    Friend WithEvents cboEmergencyMode As System.Windows.Forms.ComboBox
    Friend WithEvents picWatch As System.Windows.Forms.PictureBox
    Friend WithEvents blackPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents foreColorLabel As System.Windows.Forms.Label
    Friend WithEvents foreColorTrackBar As Dotnetrix.Controls.TrackBar
    Friend WithEvents footerPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents colorPercentLabel As System.Windows.Forms.Label
    Friend WithEvents picUp As System.Windows.Forms.PictureBox
    Friend WithEvents downPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents buttonUpPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents buttonUpPressedPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents buttonDownPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents buttonDownPressedPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents bigWatchPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblWatchSize As System.Windows.Forms.Label
    Friend WithEvents fourthInfoLabel As System.Windows.Forms.Label
    Friend WithEvents lblWatchName As System.Windows.Forms.Label
    Friend WithEvents firstInfoLabel As System.Windows.Forms.Label
    Friend WithEvents ThirdInfoLabel As System.Windows.Forms.Label
    Friend WithEvents SecondInfoLabel As System.Windows.Forms.Label
    Friend WithEvents RightMarginLabel As System.Windows.Forms.Label
    Friend WithEvents LeftMarginLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
End Class
