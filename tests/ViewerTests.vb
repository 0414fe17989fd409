Imports System.Collections.ObjectModel
Imports System.IO
Imports System.Reflection
Imports Microsoft.VisualBasic.ApplicationServices

''' <summary>
''' Tests the Viewer's frmMain on three small PNGs, written to a new temporary folder for each test
''' and deleted by Dispose. StartViewer sets the non-public command line that
''' My.Application.CommandLineArgs reads, then builds and shows the form, which loads the named
''' image. The error case runs the test assembly again under mono as a child process with
''' ChildProgram as its entry point, and checks the message text that the child prints.
''' </summary>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' The GUID in "N" format is 32 hex digits without hyphens, so each test instance gets its own
    ''' folder.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "ViewerTests" & Guid.NewGuid().ToString("N"))

    ' Three images told apart by their widths: a.png is 1 pixel wide, b.png 2 and c.png 3.
    Public Sub New()
        Directory.CreateDirectory(_folder)
        For width As Integer = 1 To 3
            Using bmp As New Bitmap(width, 1)
                ' Width 1 gives a.png (a + 0), 2 gives b.png and 3 gives c.png, so WidthOf can
                ' recover the width from the file name.
                bmp.Save(Path.Combine(_folder, ChrW(AscW("a") + width - 1) & ".png"), Imaging.ImageFormat.Png)
            End Using
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub

    Private Shared Function WidthOf(ByVal file As String) As Integer
        ' For example, c.png gives 99 - 97 + 1 = 3.
        Return AscW(Path.GetFileName(file)) - AscW("a") + 1
    End Function

    ' The program reads its image from My.Application.CommandLineArgs, as if started with this path.
    Private Shared Function StartViewer(ByVal file As String) As Viewer.frmMain
        ' InternalCommandLine is not public, so it is set through reflection, and this has to
        ' happen before the form is shown and reads its argument.
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(Viewer.My.MyProject.Application, New ReadOnlyCollection(Of String)({file}))
        Dim form As New Viewer.frmMain
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub ShowsTheImageItIsStartedWith()
        Using form As Viewer.frmMain = StartViewer(Path.Combine(_folder, "b.png"))
            Assert.Equal(2, form.picImage.Image.Width)
        End Using
    End Sub

    <Fact>
    Public Sub NextAndPrevStepThroughTheFolderAndWrap()
        ' The expected widths index into this same array, so the test follows whatever order
        ' GetFiles gives instead of assuming alphabetical order.
        Dim files As String() = Directory.GetFiles(_folder & Path.DirectorySeparatorChar)
        Using form As Viewer.frmMain = StartViewer(files(0))
            ' Starting from files(0), Next goes to 1 and 2 and then wraps to 0; Prev then wraps
            ' back to 2, followed by 1 and 0.
            For Each i As Integer In {1, 2, 0}
                form.cmdNext.PerformClick()
                Assert.Equal(WidthOf(files(i)), form.picImage.Image.Width)
            Next
            For Each i As Integer In {2, 1, 0}
                form.cmdPrev.PerformClick()
                Assert.Equal(WidthOf(files(i)), form.picImage.Image.Width)
            Next
        End Using
    End Sub

    ' The program ends itself here, so it runs in a child process (ChildProgram).
    <Fact>
    Public Sub EndsWithAnErrorMessageOnAFileThatIsNotAnImage()
        Dim notes As String = Path.Combine(_folder, "notes.txt")
        File.WriteAllText(notes, "not an image")
        ' Both paths are quoted so that spaces in them survive; standard output is redirected to
        ' capture the lines that the child's MessageBoxCloser prints.
        Dim info As New ProcessStartInfo("mono", """" & New Uri(GetType(ChildProgram).Assembly.CodeBase).LocalPath & """ """ & notes & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using child As Process = Process.Start(info)
            ' Reading starts before the wait so that a full output pipe cannot stall the child; a
            ' child still running after 60 seconds is killed.
            Dim output As Threading.Tasks.Task(Of String) = child.StandardOutput.ReadToEndAsync()
            If Not child.WaitForExit(60000) Then child.Kill()
            Assert.Equal("Error opening file " & notes, output.Result.Trim())
            Assert.Equal(0, child.ExitCode)
        End Using
    End Sub
End Class
