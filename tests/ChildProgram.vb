''' <summary>
''' Run by ViewerTests as a child process, since the Viewer ends the whole process on a bad file:
''' starts the Viewer as its own Main does, printing and closing each message box it shows.
''' </summary>
Module ChildProgram
    Sub Main(ByVal args As String())
        Dim closer As New MessageBoxCloser(AddressOf Console.WriteLine)
        Viewer.My.MyProject.Application.Run(args)
    End Sub
End Module
