Imports System.Drawing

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
End Class
