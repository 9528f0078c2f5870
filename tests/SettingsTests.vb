Imports System.Drawing

''' <summary>
''' Each test works the Settings dialog through Main or directly, then reads trekantData, Main's
''' areas, the Info text or the drawing.
''' </summary>
Public Class SettingsTests
    Inherits ClosesMain

    <Fact>
    Public Sub OkSolvesTheTriangleAndMainDrawsAndReportsIt()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        pump(300)
        ' Before any triangle, Main's picture has no ink.
        Assert.Equal(0, ink(main.PictureBox1.Image))
        ' Before any triangle, Information says there is none.
        Forms.Info.Hide()
        main.TriangleInfoToolStripMenuItem.PerformClick()
        Assert.True(Forms.Info.Visible)
        Assert.Contains("There is no triangle", Forms.Info.TextBox1.Text)
        Assert.DoesNotContain("Sides:", Forms.Info.TextBox1.Text)

        ' A solvable triangle opens no further window, so only Settings is seen and settingsOk's
        ' later answers go unused.
        Assert.Equal({"Settings"}, settingsOk(main, "3", "4", "5"))
        pump(300)
        Assert.True(main.Enabled)
        Assert.Equal(1.0, Forms.Settings.trekantData(0, 0))
        ' trekantData has calcSize's layout: (0, 0) counts triangles and (6, 0) is angle C, 90 for
        ' 3-4-5; the area is ½·3·4 = 6.
        Assert.Equal(90.0, Forms.Settings.trekantData(6, 0), 9)
        Assert.Equal(6.0, main.area, 9)
        Assert.InRange(ink(main.PictureBox1.Image), 500, 100000)

        main.TriangleInfoToolStripMenuItem.PerformClick()
        Assert.Contains("c = 5", Forms.Info.TextBox1.Text)
        ' The spaces are matched as they stand, so a change in the report's layout fails this.
        Assert.Contains("Area:          6", Forms.Info.TextBox1.Text)
        Assert.DoesNotContain("Triangle 2:", Forms.Info.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub TwoTrianglesAreToldDrawnAndBothReported()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        ' a = 3, b = 4, A = 30 gives two triangles and two windows, Settings and one more; for c =
        ' 1.228034 and 5.700170, ½·4·c·sin 30 gives areas 1.228 and 5.700, positive and different.
        Assert.Equal(2, settingsOk(main, "3", "4", "", "30").Count)
        Assert.Equal(2.0, Forms.Settings.trekantData(0, 0))
        Assert.True(main.area2 > 0 And main.area > main.area2)

        main.TriangleInfoToolStripMenuItem.PerformClick()
        Assert.Contains("There's two possible triangles.", Forms.Info.TextBox1.Text)
        Assert.Contains("Triangle 2:", Forms.Info.TextBox1.Text)
    End Sub

    <Fact>
    Public Sub NoTriangleIsToldAndCancelKeepsTheDrawing()
        Dim main As Geometry_Drawer.Main = drawn()
        Dim before As Integer = ink(main.PictureBox1.Image)

        ' 1 + 2 < 5, so no triangle; the windows are Settings, the message, then Settings again
        ' once the message closes, since answering counts a window that returns to the top, and
        ' the third answer cancels it.
        Assert.Equal(3, settingsOk(main, "1", "2", "5").Count)
        Assert.Equal(0.0, Forms.Settings.trekantData(0, 0))
        Assert.False(Forms.Settings.good)
        ' Fewer than three values, or text that is not a number, are not solved at all.
        Assert.Equal(3, settingsOk(main, "1", "2").Count)
        Assert.Equal(3, settingsOk(main, "x", "4", "5").Count)
        Assert.False(Forms.Settings.good)
        pump(300)
        Assert.Equal(6.0, main.area, 9)
        ' The 3-4-5 drawing and its area 6 stay after the failed attempts.
        Assert.Equal(before, ink(main.PictureBox1.Image))
    End Sub

    ''' <summary>
    ''' Answers a colour dialog by picking one of its colours, counted from the top left, and Ok.
    ''' </summary>
    Private Function pick(ByVal index As Integer) As Action(Of Form)
        Return Sub(f)
                   ' BaseColorControl is found by its type name; its children are sorted row by
                   ' row by Top·1000 + Left, e.g. Top 20, Left 40 gives 20040, ahead of Top 40,
                   ' Left 0 at 40000.
                   Dim colours As Control = f.Controls.Cast(Of Control)().First(Function(c) c.GetType().Name = "BaseColorControl")
                   raise(colours.Controls.Cast(Of Control)().OrderBy(Function(c) c.Top * 1000 + c.Left).ElementAt(index), "OnClick", EventArgs.Empty)
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub VisualLettersAndColoursShowInTheNextDrawing()
        Dim main As Geometry_Drawer.Main = Forms.Main
        Dim settings As Geometry_Drawer.Settings = Forms.Settings
        main.Show()
        Try
            ' Clicking cb, cf and ct in that order opens three Color dialogs, answered by pick(0),
            ' pick(1) and pick(2).
            Assert.Equal({"Settings", "Color", "Color", "Color"},
                         answering(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                                   Sub(f)
                                       type("3", "4", "5")
                                       settings.la.Text = "WWWW"
                                       settings.lb.Text = ""
                                       settings.lc.Text = ""
                                       raise(settings.cb, "OnClick", EventArgs.Empty)
                                       raise(settings.cf, "OnClick", EventArgs.Empty)
                                       raise(settings.ct, "OnClick", EventArgs.Empty)
                                       settings.Button1.PerformClick()
                                   End Sub, pick(0), pick(1), pick(2)))
            pump(300)
            Dim drawing As Bitmap = main.PictureBox1.Image
            Dim all() As Integer = pixels(drawing)
            ' Taking away white's one value, three distinct colours must remain, so the three
            ' picks differ from each other and from white.
            Assert.Equal(3, {Color.White, settings.cb.BackColor, settings.cf.BackColor, settings.ct.BackColor}.Select(Function(c) c.ToArgb()).Distinct().Count() - 1)
            ' all(0) is the drawing's top-left pixel.
            Assert.Equal(settings.cb.BackColor.ToArgb(), all(0))
            Assert.Contains(settings.cf.BackColor.ToArgb(), all)
            ' Only A's label is drawn: WWWW, from left of corner A to about x = 66.
            Dim letters = Enumerable.Range(0, all.Length).Where(Function(i) all(i) = settings.ct.BackColor.ToArgb())
            Assert.NotEmpty(letters)
            ' i Mod width is each pixel's column; the rightmost one in ct's colour is checked.
            Assert.InRange(letters.Max(Function(i) i Mod drawing.Width), 50, 80)
        Finally
            ' Raised in Finally, so it runs even when an assertion fails.
            raise(settings.Button2, "OnClick", EventArgs.Empty)
        End Try
    End Sub

    <Fact>
    Public Sub ThreeValuesLockTheOtherFieldsAndTwoAnglesTheThirdAngle()
        Dim settings As Geometry_Drawer.Settings = Forms.Settings
        ' prepare runs before each round; the second round's check that sc is enabled again
        ' depends on it.
        settings.prepare()
        type("3", "4", "", "30")
        ' With a, b and A typed, three values are known, so the fields for c, B and C must all be
        ' disabled.
        Assert.False(settings.sc.Enabled Or settings.ba.Enabled Or settings.ca.Enabled)

        settings.prepare()
        type("", "", "", "30", "60")
        ' Two angles fix the third, so only ca locks and the three side fields stay enabled.
        Assert.False(settings.ca.Enabled)
        Assert.True(settings.sa.Enabled And settings.sb.Enabled And settings.sc.Enabled)
    End Sub
End Class
