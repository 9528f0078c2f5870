Imports System.Diagnostics
Imports System.Drawing
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms on the test's thread, where My.Forms keeps its default instances.
''' </summary>
Friend Module Dialogs

    Friend ReadOnly Property Forms As Geometry_Drawer.My.MyProject.MyForms
        Get
            Return Geometry_Drawer.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Handles the window's events for the given time.
    ''' </summary>
    Friend Sub pump(ByVal milliseconds As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        While watch.ElapsedMilliseconds < milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Runs action while a timer hands each new modal window it opens to the next answer, and
    ''' closes any beyond them; returns the windows' titles.
    ''' </summary>
    Friend Function answering(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim titles As New List(Of String)
        Dim last As Form = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
                                   If top Is Nothing OrElse top Is last Then Return
                                   last = top
                                   titles.Add(top.Text)
                                   If titles.Count > answers.Length Then
                                       top.Close()
                                   Else
                                       top.BeginInvoke(answers(titles.Count - 1), top)
                                   End If
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return titles
    End Function

    ''' <summary>
    ''' Raises a control's event through its protected On method, as Windows Forms does for input.
    ''' </summary>
    Friend Sub raise(ByVal control As Control, ByVal onEvent As String, ByVal e As EventArgs)
        control.GetType().GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>
    ''' Types into the Settings form's fields a, b, c, A, B, C as a user does, key by key.
    ''' </summary>
    Friend Sub type(ByVal ParamArray values() As String)
        Dim settings As Geometry_Drawer.Settings = Forms.Settings
        Dim fields() As TextBox = {settings.sa, settings.sb, settings.sc, settings.aa, settings.ba, settings.ca}
        For i As Integer = 0 To values.Length - 1
            If values(i) <> "" Then
                fields(i).Text = values(i)
                raise(fields(i), "OnKeyUp", New KeyEventArgs(Keys.D0))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens Triangle > Settings, types the values and presses Ok; a message is closed, and
    ''' Settings, if still open, is cancelled, or closed when Ok throws. Returns the windows' titles.
    ''' </summary>
    Friend Function settingsOk(ByVal main As Geometry_Drawer.Main, ByVal ParamArray values() As String) As List(Of String)
        Return answering(Sub() main.OptionsToolStripMenuItem.PerformClick(),
                         Sub(f)
                             type(values)
                             Try
                                 Forms.Settings.Button1.PerformClick()
                             Catch
                                 f.Close()
                             End Try
                         End Sub,
                         Sub(f) f.Close(),
                         Sub(f) Forms.Settings.Button3.PerformClick())
    End Function

    ''' <summary>
    ''' Shows Main with the 3-4-5 triangle drawn.
    ''' </summary>
    Friend Function drawn() As Geometry_Drawer.Main
        Dim main As Geometry_Drawer.Main = Forms.Main
        main.Show()
        settingsOk(main, "3", "4", "5")
        pump(200)
        Return main
    End Function

    ''' <summary>
    ''' The drawing's pixels, row by row, as ARGB values.
    ''' </summary>
    Friend Function pixels(ByVal image As Image) As Integer()
        Dim bit As Bitmap = CType(image, Bitmap)
        Dim all(bit.Width * bit.Height - 1) As Integer
        For y As Integer = 0 To bit.Height - 1
            For x As Integer = 0 To bit.Width - 1
                all(y * bit.Width + x) = bit.GetPixel(x, y).ToArgb()
            Next
        Next
        Return all
    End Function

    ''' <summary>
    ''' The number of pixels in the drawing that are not the background's white.
    ''' </summary>
    Friend Function ink(ByVal image As Image) As Integer
        Return pixels(image).Count(Function(p) p <> Color.White.ToArgb())
    End Function
End Module

''' <summary>
''' Closes Main after each test of the class, as xunit disposes it.
''' </summary>
Public MustInherit Class ClosesMain
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Forms.Main.Close()
    End Sub
End Class
