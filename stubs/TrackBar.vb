' Stand-in for Dotnetrix.Controls.TrackBar, an outside control library that no registry serves.
' frmMain's code cast it to a System.Windows.Forms.TrackBar, which it therefore is, so the
' standard track bar does the work.
Namespace Global.Dotnetrix.Controls
    Public Class TrackBar
        Inherits System.Windows.Forms.TrackBar
    End Class
End Namespace
