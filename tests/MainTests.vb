Imports System.Diagnostics
Imports System.Drawing
Imports System.IO

''' <summary>
''' Drives Main's start-up and its File and Help items; several tests stand in for outside programs
''' or read /proc, so they expect sh, chmod and xclip on the path.
''' </summary>
Public Class MainTests
    Inherits ClosesMain

    <Fact>
    Public Sub StartShowsTheWindowPaintsTheDrawingAndKeepsAnswering()
        Dim main As Geometry_Drawer.Main = Forms.Main
        Dim paints As Integer = 0
        main.Show()
        pump(500)
        ' The handler is added only after the first pump, so start-up paints aren't counted; at
        ' most two in a second shows the idle window isn't repainting over and over.
        AddHandler main.PictureBox1.Paint, Sub() paints += 1
        pump(1000)

        Assert.Equal("Triangle Artist", main.Text)
        ' IsType also fails when Image is Nothing; the bitmap is as wide as the form and 30 pixels
        ' shorter.
        Assert.Equal(New Size(main.Width, main.Height - 30), Assert.IsType(Of Bitmap)(main.PictureBox1.Image).Size)
        Assert.InRange(paints, 0, 2)
        main.ExitToolStripMenuItem.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub

    <Fact>
    Public Sub DocumentationStartsIExploreWithThePagesFullPath()
        ' IExplore is replaced by a script that records the page it is given.
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim record As String = Path.Combine(folder, "page")
        Directory.CreateDirectory(folder)
        ' The script writes its first argument with no newline, so the file holds exactly the path
        ' the program passed.
        File.WriteAllText(Path.Combine(folder, "IExplore"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & record & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(folder, "IExplore")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        ' Prepending the folder with ":" makes the path lookup find the script before any real
        ' program of that name; Finally restores oldPath.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & oldPath)
        ' Path.GetFullPath below resolves the relative page against this folder.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Try
            ' No modal window may open when the start succeeds.
            Assert.Empty(answering(Sub() Forms.Main.ContentsToolStripMenuItem.PerformClick()))
            Dim watch As Stopwatch = Stopwatch.StartNew()
            While Not File.Exists(record) And watch.ElapsedMilliseconds < 5000
                pump(100)
            End While
            ' The shell's redirect creates the file before printf writes, so a short pump lets the
            ' write finish after the file appears.
            pump(200)
            ' Backslashes become slashes so a path written with either separator compares equal.
            Assert.Equal(Path.GetFullPath("Documentation/Documentation.html"), File.ReadAllText(record).Replace("\", "/"))

            ' Where IExplore can't be started, the handler says so.
            Environment.SetEnvironmentVariable("PATH", "/nonexistent")
            ' With PATH pointing nowhere, exactly one window, titled "Error", must open; the
            ' answer closes it.
            Assert.Equal({"Error"}, answering(Sub() Forms.Main.ContentsToolStripMenuItem.PerformClick(), Sub(f) f.Close()))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub ToClipboardPutsTheDrawingOnTheClipboard()
        Dim main As Geometry_Drawer.Main = drawn()
        ' Text is put on first, so ContainsText turning false shows the copy replaced the
        ' clipboard's contents.
        Clipboard.SetText("old")
        main.ToClipboardToolStripMenuItem.PerformClick()
        Assert.True(Clipboard.ContainsImage())
        Assert.False(Clipboard.ContainsText())

        ' Mono can't read its own image back, so another program reads it: Mono offers the
        ' image serialized as "BITMAP".
        Dim xclip As Process = Process.Start(New ProcessStartInfo("xclip", "-selection clipboard -t BITMAP -o") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim bytes As New MemoryStream()
        ' The copy runs asynchronously while the pump keeps this window's message loop going, so
        ' this process can still answer xclip's request.
        Dim copy As Threading.Tasks.Task = xclip.StandardOutput.BaseStream.CopyToAsync(bytes)
        While Not copy.Wait(50)
            pump(50)
        End While
        bytes.Position = 0
        ' Deserialize returns Object, which converts to Bitmap on assignment.
        Dim copied As Bitmap = New Runtime.Serialization.Formatters.Binary.BinaryFormatter().Deserialize(bytes)
        Assert.Equal(main.PictureBox1.Image.Size, copied.Size)
        Assert.Equal(pixels(main.PictureBox1.Image), pixels(copied))
    End Sub

    <Fact>
    Public Sub SaveWritesABmpFileAndCancelWritesNothing()
        Dim main As Geometry_Drawer.Main = drawn()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        ' press builds an answer that clicks the dialog's button with the given text.
        Dim press = Function(button As String) New Action(Of Form)(Sub(f) f.Controls.OfType(Of Button)().First(Function(b) b.Text = button).PerformClick())
        Try
            Assert.Equal({"Save triangle as image"}, answering(Sub() main.SaveToolStripMenuItem.PerformClick(),
                                                                  Sub(f)
                                                                      ' The file-name field is taken as the first
                                                                      ' DropDown-style combo box; a full path puts the
                                                                      ' file in the temporary folder.
                                                                      f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.Combine(folder, "triangle.v1")
                                                                      press("Save")(f)
                                                                  End Sub))
            ' The name has no ".bmp" at its end, so it is added.
            Assert.Equal({Path.Combine(folder, "triangle.v1.bmp")}, Directory.GetFiles(folder))
            ' Using releases the bitmap, so its file can be deleted below.
            Using saved As New Bitmap(Path.Combine(folder, "triangle.v1.bmp"))
                ' RawFormat checks that the file's content is BMP, not only its name.
                Assert.Equal(Imaging.ImageFormat.Bmp, saved.RawFormat)
                Assert.Equal(pixels(main.PictureBox1.Image), pixels(saved))
            End Using

            File.Delete(Path.Combine(folder, "triangle.v1.bmp"))
            ' Cancel still shows the same dialog once, and the folder must stay empty.
            Assert.Equal({"Save triangle as image"}, answering(Sub() main.SaveToolStripMenuItem.PerformClick(), press("Cancel")))
            Assert.Empty(Directory.GetFiles(folder))
        Finally
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub NewStartsASecondProcessOfTheProgram()
        ' Under the test runner the program's executable is the runner's.
        Dim main As Geometry_Drawer.Main = Forms.Main
        ' Kept as text to compare with the parent id read from /proc.
        Dim parent As String = Process.GetCurrentProcess().Id.ToString()
        Dim child As Integer = 0
        main.Show()
        main.NewToolStripMenuItem.PerformClick()
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While child = 0 And watch.ElapsedMilliseconds < 5000
            For Each folder As String In Directory.GetDirectories("/proc").Where(Function(d) IsNumeric(Path.GetFileName(d)))
                ' A process can end between listing and reading; its IOException is skipped.
                Try
                    ' The command name in stat is in parentheses and may hold spaces, so the text
                    ' after the last ")" is split: " S 1234 …" gives "", "S", "1234", and index 2
                    ' is the parent id.
                    If File.ReadAllText(folder & "/stat").Split(")"c).Last().Split(" "c)(2) = parent AndAlso
                       File.ReadAllText(folder & "/cmdline").Contains(Application.ExecutablePath) Then child = CInt(Path.GetFileName(folder))
                Catch ex As IOException
                End Try
            Next
        End While
        Assert.NotEqual(0, child)
        ' The child is killed so it doesn't outlive the test.
        Process.GetProcessById(child).Kill()
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutBox()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        Assert.Equal({"About Triangle Artist"}, answering(Sub() main.AboutToolStripMenuItem.PerformClick(), Sub(f) f.Close()))
    End Sub
End Class
