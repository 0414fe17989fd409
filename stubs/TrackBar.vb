' Stand-in for Dotnetrix.Controls.TrackBar, an outside control library that no registry serves.
' The project uses it as a System.Windows.Forms.TrackBar (see the CType casts in frmMain), so
' the standard track bar does the work.
Namespace Global.Dotnetrix.Controls
    Public Class TrackBar
        Inherits System.Windows.Forms.TrackBar
    End Class
End Namespace
