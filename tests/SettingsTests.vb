Imports System.Reflection

Public Class SettingsTests

    ''' <summary>
    ''' Types into the Settings form's fields a, b, c, A, B, C as a user does, key by key.
    ''' </summary>
    Private Sub type(ByVal ParamArray values() As String)
        Dim settings As Geometry_Drawer.Settings = Forms.Settings
        Dim fields() As TextBox = {settings.sa, settings.sb, settings.sc, settings.aa, settings.ba, settings.ca}
        Dim onKeyUp As MethodInfo = GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance)
        For i As Integer = 0 To values.Length - 1
            If values(i) <> "" Then
                fields(i).Text = values(i)
                onKeyUp.Invoke(fields(i), {New KeyEventArgs(Keys.D0)})
            End If
        Next
    End Sub

    Private Function settingsOk(ByVal main As Geometry_Drawer.Main, ByVal ParamArray values() As String) As List(Of String)
        Return answering(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                         Sub(f)
                             type(values)
                             Forms.Settings.Button1.PerformClick()
                         End Sub,
                         Sub(f) f.Close(),
                         Sub(f) Forms.Settings.Button3.PerformClick())
    End Function

    <Fact>
    Public Sub OkSolvesTheTriangleAndMainDrawsAndReportsIt()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        pump(300)
        Assert.Equal(0, ink(main.PictureBox1.Image))
        Try
            Assert.Equal({"Settings"}, settingsOk(main, "3", "4", "5"))
            pump(300)
            Assert.True(main.Enabled)
            Assert.Equal(1.0, Forms.Settings.trekantData(0, 0))
            Assert.Equal(90.0, Forms.Settings.trekantData(6, 0), 9)
            Assert.Equal(6.0, main.area, 9)
            Assert.InRange(ink(main.PictureBox1.Image), 500, 100000)

            main.TriangleInfoToolStripMenuItem.PerformClick()
            Assert.Contains("c = 5", Forms.Info.TextBox1.Text)
            Assert.Contains("Area:          6", Forms.Info.TextBox1.Text)
            Assert.DoesNotContain("Triangle 2:", Forms.Info.TextBox1.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub TwoTrianglesAreToldDrawnAndBothReported()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        Try
            Assert.Equal(2, settingsOk(main, "3", "4", "", "30").Count)
            Assert.Equal(2.0, Forms.Settings.trekantData(0, 0))
            Assert.True(main.area2 > 0 And main.area > main.area2)

            main.TriangleInfoToolStripMenuItem.PerformClick()
            Assert.Contains("There's two possible triangles.", Forms.Info.TextBox1.Text)
            Assert.Contains("Triangle 2:", Forms.Info.TextBox1.Text)
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NoTriangleIsToldAndCancelKeepsTheDrawing()
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        Try
            settingsOk(main, "3", "4", "5")
            pump(300)
            Dim drawn As Integer = ink(main.PictureBox1.Image)

            Assert.Equal(3, settingsOk(main, "1", "2", "5").Count)
            Assert.Equal(0.0, Forms.Settings.trekantData(0, 0))
            Assert.False(Forms.Settings.good)
            ' Fewer than three values are not solved at all.
            Assert.Equal(3, settingsOk(main, "1", "2").Count)
            pump(300)
            Assert.Equal(6.0, main.area, 9)
            Assert.Equal(drawn, ink(main.PictureBox1.Image))
        Finally
            main.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ThreeValuesLockTheOtherFieldsAndTwoAnglesTheThirdAngle()
        Dim settings As Geometry_Drawer.Settings = Forms.Settings
        settings.prepare()
        type("3", "4", "", "30")
        Assert.False(settings.sc.Enabled Or settings.ba.Enabled Or settings.ca.Enabled)

        settings.prepare()
        type("", "", "", "30", "60")
        Assert.False(settings.ca.Enabled)
        Assert.True(settings.sa.Enabled And settings.sb.Enabled And settings.sc.Enabled)
    End Sub
End Class
