Imports System.Diagnostics
Imports System.Drawing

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
    ''' The number of pixels in the drawing that are not the background's white.
    ''' </summary>
    Friend Function ink(ByVal image As Image) As Integer
        Dim bit As Bitmap = CType(image, Bitmap)
        Dim count As Integer = 0
        For x As Integer = 0 To bit.Width - 1
            For y As Integer = 0 To bit.Height - 1
                If bit.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then count += 1
            Next
        Next
        Return count
    End Function
End Module
