''' <summary>
''' Builds a plain-text summary of one or two solved triangles and shows it in TextBox1, replacing
''' anything already there. createReport reads the sides and angles from Settings.trekantData and
''' the areas from Main.area and Main.area2, so those must be filled before it is called.
''' resetReport shows a no-triangle message instead.
''' </summary>
Public Class Info

    Private Sub Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Public Sub createReport()

        Dim report As String = "Triangle info:" & vbNewLine


        ' Only a count of exactly 2 in cell (0,0) adds the "Triangle 1" heading. Any other value
        ' prints just the first triangle, with no heading.
        If Settings.trekantData(0, 0) = 2 Then
            report &= "There's two possible triangles." & vbNewLine & vbNewLine & _
                        "Triangle 1:" & vbNewLine
        End If


        ' Rows 1–3 hold sides a, b, c and rows 4–6 hold angles A, B, C. Column 0 is the first
        ' triangle and column 1 the second.
        report &= "Sides:     a = " & Settings.trekantData(1, 0) & vbNewLine
        report &= "           b = " & Settings.trekantData(2, 0) & vbNewLine
        report &= "           c = " & Settings.trekantData(3, 0) & vbNewLine
        report &= "Angles:    A = " & Settings.trekantData(4, 0) & vbNewLine
        report &= "           B = " & Settings.trekantData(5, 0) & vbNewLine
        report &= "           C = " & Settings.trekantData(6, 0) & vbNewLine
        ' This line ends without a newline, so the second block adds two newlines before its
        ' heading.
        report &= "Area:          " & Main.area


        If Settings.trekantData(0, 0) = 2 Then
            report &= vbNewLine & vbNewLine & _
                        "Triangle 2:" & vbNewLine
            report &= "Sides:     a = " & Settings.trekantData(1, 1) & vbNewLine
            report &= "           b = " & Settings.trekantData(2, 1) & vbNewLine
            report &= "           c = " & Settings.trekantData(3, 1) & vbNewLine
            report &= "Angles:    A = " & Settings.trekantData(4, 1) & vbNewLine
            report &= "           B = " & Settings.trekantData(5, 1) & vbNewLine
            report &= "           C = " & Settings.trekantData(6, 1) & vbNewLine
            report &= "Area:          " & Main.area2
        End If

        Me.TextBox1.Text = report

    End Sub
    ''' <summary>
    ''' Keeps the same "Triangle info:" heading that createReport uses, so the box looks the same
    ''' whether or not a triangle exists.
    ''' </summary>
    Public Sub resetReport()
        Dim report As String = "Triangle info:" & vbNewLine
        report &= vbNewLine & "There is no triangle"

        Me.TextBox1.Text = report
    End Sub


End Class
