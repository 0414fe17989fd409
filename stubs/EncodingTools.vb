' Stand-in for href.Utils.EncodingTools, an outside library that no registry serves: only
' OpenTextFile, which frmMain calls. The detection is handed on to the NuGet package UTF.Unknown.
Imports System.IO
Imports UtfUnknown

Namespace Global.href.Utils
    Public Class EncodingTools
        ''' <summary>
        ''' Opens a text file for reading in the encoding detected from its bytes, or in the
        ''' system's default encoding when none is detected. A byte order mark still wins.
        ''' </summary>
        Public Shared Function OpenTextFile(ByVal path As String) As StreamReader
            Dim detected As DetectionDetail = CharsetDetector.DetectFromFile(path).Detected
            If detected Is Nothing OrElse detected.Encoding Is Nothing Then
                Return New StreamReader(path, System.Text.Encoding.Default, True)
            End If
            Return New StreamReader(path, detected.Encoding, True)
        End Function
    End Class
End Namespace
