Imports System.Drawing

''' <summary>
''' Each test draws through Main's menus and compares the picture box's bitmap pixel by pixel;
''' ClosesMain closes Main when the test ends.
''' </summary>
Public Class EditTests
    Inherits ClosesMain

    ''' <summary>
    ''' Clicks a menu item, repaints Main and returns the drawing's pixels.
    ''' </summary>
    Private Function after(ByVal main As Geometry_Drawer.Main, ByVal item As ToolStripMenuItem) As Integer()
        item.PerformClick()
        ' Refresh repaints at once, and the pump gives the command's queued work 200 ms before the
        ' bitmap is read.
        main.Refresh()
        pump(200)
        Return pixels(main.PictureBox1.Image)
    End Function

    ''' <summary>
    ''' Counts non-white pixels in an array already read, so one read can serve both an exact
    ''' comparison and an ink count.
    ''' </summary>
    Private Function inked(ByVal all() As Integer) As Integer
        Return all.Count(Function(p) p <> Color.White.ToArgb())
    End Function

    <Fact>
    Public Sub TurnRightChangesTheDrawingAndTurnLeftTurnsItBack()
        Dim main As Geometry_Drawer.Main = drawn()
        Dim first() As Integer = pixels(main.PictureBox1.Image)
        Assert.NotEqual(first, after(main, main.TurnRightToolStripMenuItem))
        ' Exact equality with the first pixels shows that turning left undoes turning right with
        ' no drift.
        Assert.Equal(first, after(main, main.TurnLeftToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub WidthsOneTwoThreeDrawWiderLines()
        Dim main As Geometry_Drawer.Main = drawn()
        ' The items are clicked in order 1, 2, 3 and ink is counted after each, so the strict rise
        ' below compares neighbouring widths.
        Dim inks() As Integer = {main.Width1ToolStripMenuItem, main.Width2ToolStripMenuItem, main.Width3ToolStripMenuItem}.Select(Function(width) inked(after(main, width))).ToArray()
        Assert.True(inks(0) < inks(1) And inks(1) < inks(2))
    End Sub

    <Fact>
    Public Sub BoldTextOnChangesTheLettersAndOffTurnsItBack()
        Dim main As Geometry_Drawer.Main = drawn()
        Dim regular() As Integer = pixels(main.PictureBox1.Image)
        Assert.True(inked(regular) < inked(after(main, main.OnToolStripMenuItem)))
        Assert.Equal(regular, after(main, main.OffToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub ReverseMirrorsTheDrawingAndAgainTurnsItBack()
        Dim main As Geometry_Drawer.Main = drawn()
        Dim width As Integer = main.PictureBox1.Image.Width
        Dim first() As Integer = pixels(main.PictureBox1.Image)
        ' The drawing's topmost ink is C's label, above corner C; it moves to the mirrored column.
        Dim apex As Integer = Array.FindIndex(first, Function(p) p <> Color.White.ToArgb()) Mod width
        Dim mirrored() As Integer = after(main, main.ReverseToolStripMenuItem)
        ' The mirrored column must fall between PictureBox width − apex − 15 and width − apex;
        ' with width 600 and apex 290 that is 295 to 310.
        Assert.InRange(Array.FindIndex(mirrored, Function(p) p <> Color.White.ToArgb()) Mod width, main.PictureBox1.Width - apex - 15, main.PictureBox1.Width - apex)
        Assert.Equal(first, after(main, main.ReverseToolStripMenuItem))
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheDrawingHidesTheMenuBar()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        Assert.True(main.MenuStrip1.Visible)
        ' Raised through the protected method because a test can't click; two clicks at (100,
        ' 100).
        raise(main.PictureBox1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 100, 100, 0))
        Assert.False(main.MenuStrip1.Visible)
    End Sub

    <Fact>
    Public Sub ResizingScalesTheDrawingToTheNewSize()
        Dim main As Geometry_Drawer.Main = drawn()
        Dim before As Integer = ink(main.PictureBox1.Image)
        main.Size = New Size(600, 500)
        pump(300)
        ' Form height 500 gives an image 30 pixels shorter, the same rule MainTests checks at
        ' start.
        Assert.Equal(New Size(600, 470), main.PictureBox1.Image.Size)
        ' The lines grow with the scale, from 58 to about 106 pixels a unit.
        Assert.InRange(ink(main.PictureBox1.Image), before * 1.5, before * 2)
    End Sub
End Class
