Namespace Global.triCalc

    ''' <summary>
    ''' Solves a triangle from three known sides and angles, the angles in degrees and 0 for an
    ''' unknown value. Row 0, column 0 of the result holds the number of triangles (0, 1 or 2);
    ''' rows 1-3 hold sides a, b, c and rows 4-6 angles A, B, C, column 1 the second triangle.
    ''' </summary>
    Public Module triCalc

        Public Function calcSize(ByVal a As Double, ByVal b As Double, ByVal c As Double, ByVal vA As Double, ByVal vB As Double, ByVal vC As Double) As Double(,)
            Dim result(6, 1) As Double
            Dim s() As Double = {a, b, c}
            Dim v() As Double = {vA, vB, vC}
            Dim i, j, k As Integer
            ' The case order of Settings.calcSize: three sides, then two angles and a side, then
            ' two sides and the angle between them, then two sides and an angle not between them.
            If a <> 0 And b <> 0 And c <> 0 Then
                For i = 0 To 2
                    v(i) = cosAn(s(i), s((i + 1) Mod 3), s((i + 2) Mod 3))
                Next
                addTriangle(result, s, v)
                Return result
            End If
            For i = 0 To 2
                j = (i + 1) Mod 3
                k = (i + 2) Mod 3
                If v(i) = 0 And v(j) <> 0 And v(k) <> 0 Then
                    v(i) = 180 - v(j) - v(k)
                    For m As Integer = 0 To 2
                        If s(m) <> 0 Then
                            Dim known As Double = s(m)
                            Dim opposite As Double = v(m)
                            For n As Integer = 0 To 2
                                s(n) = known * Sin(v(n)) / Sin(opposite)
                            Next
                            addTriangle(result, s, v)
                            Exit For
                        End If
                    Next
                    Return result
                End If
            Next
            For i = 0 To 2
                j = (i + 1) Mod 3
                k = (i + 2) Mod 3
                If v(i) <> 0 And s(j) <> 0 And s(k) <> 0 Then
                    s(i) = Math.Sqrt(s(j) ^ 2 + s(k) ^ 2 - 2 * s(j) * s(k) * Cos(v(i)))
                    v(j) = cosAn(s(j), s(k), s(i))
                    v(k) = 180 - v(i) - v(j)
                    addTriangle(result, s, v)
                    Return result
                End If
            Next
            For i = 0 To 2
                For j = 0 To 2
                    k = 3 - i - j
                    If j <> i And v(i) <> 0 And s(i) <> 0 And s(j) <> 0 Then
                        ' The unknown side solves s(k)² - 2·s(j)·cos(v(i))·s(k) + s(j)² - s(i)² = 0;
                        ' each positive root is a triangle, and the given angle stays as typed.
                        Dim p As Double = s(j) * Cos(v(i))
                        Dim disc As Double = p ^ 2 - s(j) ^ 2 + s(i) ^ 2
                        If Math.Abs(disc) < 0.000000001 * s(j) ^ 2 Then disc = 0
                        If disc >= 0 Then
                            For Each root As Double In If(disc = 0, New Double() {p}, New Double() {p - Math.Sqrt(disc), p + Math.Sqrt(disc)})
                                If root > 0 Then
                                    s(k) = root
                                    v(j) = cosAn(s(j), s(k), s(i))
                                    v(k) = 180 - v(i) - v(j)
                                    addTriangle(result, s, v)
                                End If
                            Next
                        End If
                        Return result
                    End If
                Next
            Next
            Return result
        End Function

        ''' <summary>
        ''' The area from an angle and the two sides that enclose it: ½·side1·side2·sin(angle).
        ''' </summary>
        Public Function calcArea(ByVal angle As Double, ByVal side1 As Double, ByVal side2 As Double) As Double
            Return side1 * side2 * Sin(angle) / 2
        End Function

        ''' <summary>
        ''' Puts the triangle in the next free column and counts it, unless a side or an angle is
        ''' not positive (or not a number), which means the values make no triangle.
        ''' </summary>
        Private Sub addTriangle(ByVal result(,) As Double, ByVal s() As Double, ByVal v() As Double)
            Dim col As Integer = CInt(result(0, 0))
            For n As Integer = 0 To 2
                If Not (s(n) > 0 And v(n) > 0) Then Exit Sub
            Next
            For n As Integer = 0 To 2
                result(n + 1, col) = s(n)
                result(n + 4, col) = v(n)
            Next
            result(0, 0) = col + 1
        End Sub

        ''' <summary>
        ''' The angle opposite side a, in degrees, by the law of cosines.
        ''' </summary>
        Private Function cosAn(ByVal a As Double, ByVal b As Double, ByVal c As Double) As Double
            Return Math.Acos((b ^ 2 + c ^ 2 - a ^ 2) / (2 * b * c)) * 180 / Math.PI
        End Function

        Private Function Sin(ByVal degrees As Double) As Double
            Return Math.Sin(degrees * Math.PI / 180)
        End Function

        Private Function Cos(ByVal degrees As Double) As Double
            Return Math.Cos(degrees * Math.PI / 180)
        End Function
    End Module
End Namespace
