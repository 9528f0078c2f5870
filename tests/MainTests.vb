Imports System.Diagnostics
Imports System.Drawing
Imports System.IO

Public Class MainTests

    <Fact>
    Public Sub StartShowsTheWindowPaintsTheDrawingAndKeepsAnswering()
        Dim main As Geometry_Drawer.Main = Forms.Main
        Dim paints As Integer = 0
        main.Show()
        pump(500)
        AddHandler main.PictureBox1.Paint, Sub() paints += 1
        pump(1000)

        Assert.Equal("Triangle Artist", main.Text)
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
        File.WriteAllText(Path.Combine(folder, "IExplore"), "#!/bin/sh" & vbLf & "printf '%s' ""$1"" > '" & record & "'" & vbLf)
        Process.Start("chmod", "+x " & Path.Combine(folder, "IExplore")).WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & oldPath)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Try
            Assert.Empty(answering(Sub() Forms.Main.ContentsToolStripMenuItem.PerformClick()))
            Dim watch As Stopwatch = Stopwatch.StartNew()
            While Not File.Exists(record) And watch.ElapsedMilliseconds < 5000
                pump(100)
            End While
            pump(200)
            Assert.Equal(Path.GetFullPath("Documentation/Documentation.html"), File.ReadAllText(record).Replace("\", "/"))

            ' Where IExplore can't be started, the handler says so.
            Environment.SetEnvironmentVariable("PATH", "/nonexistent")
            Assert.Equal({"Error"}, answering(Sub() Forms.Main.ContentsToolStripMenuItem.PerformClick(), Sub(f) f.Close()))
        Finally
            Environment.SetEnvironmentVariable("PATH", oldPath)
            Forms.Main.Close()
            Directory.Delete(folder, True)
        End Try
    End Sub
End Class
