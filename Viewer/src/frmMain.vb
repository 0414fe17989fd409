''' <summary>
''' Shows an image named by the first command-line argument and lets the user step to the previous
''' or next file in that file's folder, wrapping at either end. The field arg holds the path of the
''' file on screen. Each button derives the folder from arg, lists it with Directory.GetFiles, finds
''' arg in that list and loads its neighbour. It then writes the new path back to arg, so the form
''' load must set arg first.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' Full path of the image on screen; stays Nothing when the program starts without an argument.
    ''' </summary>
    Dim arg As String
    Private Sub frmMain_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If My.Application.CommandLineArgs.Count > 0 Then
            arg = My.Application.CommandLineArgs(0)
            Try
                picImage.Image = Image.FromFile(arg)
                Me.Visible = True
            Catch ex As Exception
                ' A file that cannot be loaded at startup ends the whole program at once through
                ' End.
                MsgBox("Error opening file " & arg, vbCritical)
                End
            End Try
        End If
    End Sub

    Private Sub cmdPrev_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrev.Click
        Try
            ' InStrRev gives the 1-based position of the last directory separator ("\" on Windows,
            ' "/" here), and Left keeps that separator, so "C:\a\b.jpg" gives 5 and folder "C:\a\".
            ' A name with no separator, or no argument at all, makes the button do nothing.
            Dim spos As Integer = InStrRev(arg, IO.Path.DirectorySeparatorChar)
            If spos > 0 Then
                Dim sfolder As String = Microsoft.VisualBasic.Left(arg, spos)
                ' The returned paths begin with sfolder, so one equals arg when arg names a file
                ' in that folder; if none matches, the loop changes nothing.
                Dim files As String() = System.IO.Directory.GetFiles(sfolder)
                For spos = 0 To files.Length - 1
                    If files(spos) = arg Then
                        ' Wraps to the last file: with three files, index 0 goes to index 2.
                        If spos = 0 Then
                            spos = files.Length - 1
                        Else
                            spos -= 1
                        End If
                        arg = files(spos)
                        ' The replaced image is disposed, so its file is not kept open.
                        Dim shown As Image = picImage.Image
                        picImage.Image = Image.FromFile(arg)
                        shown.Dispose()
                    End If
                Next
            End If
        Catch ex As Exception
            ' If loading the neighbour fails, arg has already moved to it, so the message names
            ' that file and the previous image stays on screen.
            MsgBox("Error opening file " & arg, vbCritical)
        End Try
    End Sub

    Private Sub cmdNext_Click(sender As System.Object, e As System.EventArgs) Handles cmdNext.Click
        Try
            Dim spos As Integer = InStrRev(arg, IO.Path.DirectorySeparatorChar)
            If spos > 0 Then
                Dim sfolder As String = Microsoft.VisualBasic.Left(arg, spos)
                Dim files As String() = System.IO.Directory.GetFiles(sfolder)
                For spos = 0 To files.Length - 1
                    If files(spos) = arg Then
                        ' Wraps to the first file: with three files, index 2 goes to index 0.
                        If spos = files.Length - 1 Then
                            spos = 0
                        Else
                            spos += 1
                        End If
                        arg = files(spos)
                        ' The old image is disposed only after the new one is assigned, so the
                        ' picture box never holds a disposed image.
                        Dim shown As Image = picImage.Image
                        picImage.Image = Image.FromFile(arg)
                        shown.Dispose()
                    End If
                Next
            End If
        Catch ex As Exception
            MsgBox("Error opening file " & arg, vbCritical)
        End Try
    End Sub
End Class
