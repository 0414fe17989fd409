Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports eBook

Public Class MainFormTests

    ' At the start, the word processor's first key without its second still counts as installed.
    <Fact>
    Public Sub TheWordProcessorKeyCountsWithoutItsSecondKey()
        Registry.ClassesRoot.CreateSubKey(StringDecoder.DecodeString(411406020)).Close()
        Try
            Assert.True(New frmMain().IsWordInstalled())
        Finally
            Registry.ClassesRoot.DeleteSubKeyTree(StringDecoder.DecodeString(411406020))
        End Try
    End Sub

    ' A document that the word processor cannot open: it is quit again, and the text is empty.
    <Fact>
    Public Sub AFailedDocumentQuitsTheWordProcessor()
        WordProcessor.QuitCalls = 0
        Assert.Equal(String.Empty, New frmMain().ExtractDOC("locked.doc"))
        Assert.Equal(1, WordProcessor.QuitCalls)
    End Sub
End Class

' What ExtractDOC's CreateObject finds by the word processor's ProgId, the number that the
' StringDecoder stand-in gives back; it fails to open any document.
<ProgId("411406020"), ComVisible(True)>
Public Class WordProcessor
    Public Shared QuitCalls As Integer
    Public Property Visible As Boolean
    Public ReadOnly Property Documents As WordProcessor
        Get
            Return Me
        End Get
    End Property

    Public Function Open(ByVal ParamArray args() As Object) As Object
        Throw New IO.IOException("The document is locked.")
    End Function

    Public Sub Quit(ByVal ParamArray args() As Object)
        QuitCalls += 1
    End Sub
End Class
