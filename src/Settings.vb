' Collects three known parts of a triangle and hands them to triCalc.triCalc.calcSize: sides go in
' sa, sb and sc, and angles in degrees go in aa, ba and ca. The returned table is kept in
' trekantData and the outcome in good. Each key release runs stopInput, which disables fields once
' enough are filled, and ready gates Button1 before any value is parsed. The dialog is hidden
' rather than closed, so its text, trekantData and good stay on the instance until prepare or
' Button2 clears the fields. A second solver, calcSize with its case routines, writes solved
' values back into the private fields through ByRef arguments and shows them rounded via
' printResults; every trigonometry helper takes and returns degrees.
Imports System.Math
Imports triCalc.triCalc


Public Class Settings
    ''' <summary>
    ''' Side lengths asi, bsi and csi and angles vA, vB and vC in degrees, each angle opposite the
    ''' side of the same letter; 0 marks a value the user left empty.
    ''' </summary>
    Private asi, bsi, csi, vA, vB, vC As Double
    Public good As Boolean = False
    ''' <summary>
    ''' Element (0,0) is read as the number of triangles found; rows 1 to 6 of columns 0 and 1 hold
    ''' the values, and column 1 mirrors column 0 when only one triangle results.
    ''' </summary>
    Public trekantData(,) As Double

    ''' <summary>
    ''' Clears the six fields, sets the labels to lowercase letters and restores the three colour
    ''' buttons to black, black and white, then lets stopInput re-enable every field.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        sa.Text = ""
        sb.Text = ""
        sc.Text = ""
        aa.Text = ""
        ba.Text = ""
        ca.Text = ""
        la.Text = "a"
        lb.Text = "b"
        lc.Text = "c"
        ct.BackColor = Color.Black
        cf.BackColor = Color.Black
        cb.BackColor = Color.White
        stopInput()
    End Sub

    Private Sub sa_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sa.KeyUp
        stopInput()
    End Sub

    Private Sub sb_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sb.KeyUp
        stopInput()
    End Sub

    Private Sub sc_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sc.KeyUp
        stopInput()
    End Sub

    Private Sub aa_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles aa.KeyUp
        stopInput()
    End Sub

    Private Sub ba_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ba.KeyUp
        stopInput()
    End Sub

    Private Sub ca_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ca.KeyUp
        stopInput()
    End Sub

    ''' <summary>
    ''' x counts all filled fields, c the filled angles and y the filled sides. Every field is
    ''' re-enabled first, so deleting text frees fields again. With exactly three filled, every
    ''' empty field is disabled, because three parts fix a triangle. With two angles and a total
    ''' other than three, only the empty angle is disabled, since it follows from the 180 degree
    ''' sum. Example: aa=40, ba=60 and no sides gives c=2 and x=2, so ca is disabled while the sides
    ''' stay open. Four or more filled fields disable nothing.
    ''' </summary>
    Private Sub stopInput()
        Dim i As Integer = 1
        Dim b(3) As Object
        Dim a(3) As Object
        Dim c As Integer = 0
        Dim y As Integer = 0
        Dim x As Integer = 0
        b(1) = aa
        b(2) = ba
        b(3) = ca
        a(1) = sa
        a(2) = sb
        a(3) = sc
        ' The arrays are used from index 1; element 0 stays Nothing. Enabled and Text are reached
        ' late-bound through Object.
        For i = 1 To 3
            b(i).enabled = True
            a(i).enabled = True
            If Not b(i).text = "" Then
                c = c + 1
                x = x + 1
            End If
            If Not a(i).text = "" Then
                y = y + 1
                x = x + 1
            End If
        Next
        If x = 3 Then
            For i = 1 To 3
                If b(i).Text = "" Then b(i).enabled = False
                If a(i).Text = "" Then a(i).enabled = False
            Next
        ElseIf c = 2 Then
            For i = 1 To 3
                If b(i).Text = "" Then b(i).Enabled = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' True when at least three of the six fields hold text and every filled field holds a number.
    ''' </summary>
    Public ReadOnly Property ready() As Boolean
        Get
            ' A filled field that is not numeric returns False at once, before the count is
            ' checked; 3, 4 and x gives False even though three fields are filled.
            Dim i, c As Integer
            Dim d(6) As Object
            d(1) = sa
            d(2) = sb
            d(3) = sc
            d(4) = aa
            d(5) = ba
            d(6) = ca
            For i = 1 To 6
                If Not d(i).text = "" Then c = c + 1
                If Not d(i).text = "" And Not IsNumeric(d(i).text) Then Return False
            Next
            If c > 2 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' An empty field becomes 0, and 0 means "unknown" to the calculation. CDbl uses the
        ' current culture; ready is False when a field's text is not numeric.
        If ready = True Then
            If sa.Text = "" Then
                asi = 0
            Else
                asi = CDbl(sa.Text)
            End If
            If sb.Text = "" Then
                bsi = 0
            Else
                bsi = CDbl(sb.Text)
            End If
            If sc.Text = "" Then
                csi = 0
            Else
                csi = CDbl(sc.Text)
            End If
            If aa.Text = "" Then
                vA = 0
            Else
                vA = CDbl(aa.Text)
            End If
            If ba.Text = "" Then
                vB = 0
            Else
                vB = CDbl(ba.Text)
            End If
            If ca.Text = "" Then
                vC = 0
            Else
                vC = CDbl(ca.Text)
            End If
            ' The six values go in with 0 for each unknown, the same convention the private solver
            ' uses.
            trekantData = triCalc.triCalc.calcSize(asi, bsi, csi, vA, vB, vC)
            ' A count of 0 in (0,0) means no solution: good stays False and the dialog stays open
            ' for new input.
            If trekantData(0, 0) = 0 Then
                good = False
                MsgBox("There's no triangles with the typed data")
            Else
                If trekantData(0, 0) = 2 Then
                    MsgBox("There are two possible triangles with the typed data")
                Else
                    ' A single triangle: rows 1 to 6 of column 0 are copied into column 1, so both
                    ' columns hold the same solution. A count of 2 keeps both columns as returned.
                    trekantData(1, 1) = trekantData(1, 0)
                    trekantData(2, 1) = trekantData(2, 0)
                    trekantData(3, 1) = trekantData(3, 0)
                    trekantData(4, 1) = trekantData(4, 0)
                    trekantData(5, 1) = trekantData(5, 0)
                    trekantData(6, 1) = trekantData(6, 0)
                End If
                good = True
                ' good is set before hiding so the caller can tell OK from Cancel. The dialog
                ' result ends ShowDialog as well: under Mono a plain Hide leaves the owner disabled.
                Me.DialogResult = DialogResult.OK
                Me.Hide()
            End If
        Else
            ' ready failed, either too few fields or a non-numeric one, and the same message as
            ' for no solution is shown.
            good = False
            MsgBox("There's no triangles with the typed data")
        End If
    End Sub


    ''' <summary>
    ''' Chooses a solving routine from which values are nonzero, trying in order: three sides; two
    ''' angles with the side opposite one of them; two angles with the side opposite the third; one
    ''' angle with its two enclosing sides; one angle with its opposite side and one more side. The
    ''' first match wins, so with more than three inputs this order decides which ones are used.
    ''' Each call rotates the arguments so the routine's V1 and s1 are the known pair, and its ByRef
    ''' parameters write the unknowns straight into the fields.
    ''' </summary>
    Private Sub calcSize()
        ' good starts True and only the failure paths clear it.
        good = True
        If Not ready = True Then
            MsgBox("Der er ikke nok informationer til at tegne trekanten", MsgBoxStyle.Information)
            good = False
            Exit Sub
        End If
        If sa.Text = "" Then
            asi = 0
        Else
            asi = CDbl(sa.Text)
        End If
        If sb.Text = "" Then
            bsi = 0
        Else
            bsi = CDbl(sb.Text)
        End If
        If sc.Text = "" Then
            csi = 0
        Else
            csi = CDbl(sc.Text)
        End If
        If aa.Text = "" Then
            vA = 0
        Else
            vA = CDbl(aa.Text)
        End If
        If ba.Text = "" Then
            vB = 0
        Else
            vB = CDbl(ba.Text)
        End If
        If ca.Text = "" Then
            vC = 0
        Else
            vC = CDbl(ca.Text)
        End If
        If Not asi = 0 And Not bsi = 0 And Not csi = 0 Then
            tresider(asi, bsi, csi)
            Exit Sub
        End If
        If Not vA = 0 And Not vB = 0 And Not asi = 0 Then
            tovinkler(vA, vB, vC, asi, bsi, csi)
            Exit Sub
        End If
        If Not vA = 0 And Not vC = 0 And Not asi = 0 Then
            tovinkler(vA, vC, vB, asi, csi, bsi)
            Exit Sub
        End If
        If Not vB = 0 And Not vA = 0 And Not bsi = 0 Then
            tovinkler(vB, vA, vC, bsi, asi, csi)
            Exit Sub
        End If
        If Not vB = 0 And Not vC = 0 And Not bsi = 0 Then
            tovinkler(vB, vC, vA, bsi, csi, asi)
            Exit Sub
        End If
        If Not vC = 0 And Not vA = 0 And Not csi = 0 Then
            tovinkler(vC, vA, vB, csi, asi, bsi)
            Exit Sub
        End If
        If Not vC = 0 And Not vB = 0 And Not csi = 0 Then
            tovinkler(vC, vB, vA, csi, bsi, asi)
            Exit Sub
        End If
        ' The given side is the one opposite the unknown angle, so enside takes it as s3.
        If Not vA = 0 And Not vB = 0 And Not csi = 0 Then
            enside(vA, vB, vC, asi, bsi, csi)
            Exit Sub
        End If
        If Not vB = 0 And Not vC = 0 And Not asi = 0 Then
            enside(vB, vC, vA, bsi, csi, asi)
            Exit Sub
        End If
        If Not vC = 0 And Not vA = 0 And Not bsi = 0 Then
            enside(vC, vA, vB, csi, asi, bsi)
            Exit Sub
        End If
        ' vA lies between bsi and csi, and forskelligedata solves for asi opposite it.
        If Not vA = 0 And Not bsi = 0 And Not csi = 0 Then
            forskelligedata(vA, vB, vC, asi, bsi, csi)
            Exit Sub
        End If
        If Not vB = 0 And Not csi = 0 And Not asi = 0 Then
            forskelligedata(vB, vC, vA, bsi, csi, asi)
            Exit Sub
        End If
        If Not vC = 0 And Not asi = 0 And Not bsi = 0 Then
            forskelligedata(vC, vA, vB, csi, asi, bsi)
            Exit Sub
        End If
        ' One angle with its opposite side and one adjacent side, the case that may give zero, one
        ' or two triangles.
        If Not vA = 0 And Not asi = 0 And Not bsi = 0 Then
            tosider(vA, vB, vC, asi, bsi, csi)
            Exit Sub
        End If
        If Not vA = 0 And Not asi = 0 And Not csi = 0 Then
            tosider(vA, vC, vB, asi, csi, bsi)
            Exit Sub
        End If
        If Not vB = 0 And Not bsi = 0 And Not asi = 0 Then
            tosider(vB, vA, vC, bsi, asi, csi)
            Exit Sub
        End If
        If Not vB = 0 And Not bsi = 0 And Not csi = 0 Then
            tosider(vB, vC, vA, bsi, csi, asi)
            Exit Sub
        End If
        If Not vC = 0 And Not csi = 0 And Not asi = 0 Then
            tosider(vC, vA, vB, csi, asi, bsi)
            Exit Sub
        End If
        If Not vC = 0 And Not csi = 0 And Not bsi = 0 Then
            tosider(vC, vB, vA, csi, bsi, asi)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The unknown side s3 is a root of s3² − 2·s2·cos(V1)·s3 + s2² − s1² = 0, from the law of
    ''' cosines around V1. resultat is the discriminant, and negative roots are discarded as
    ''' lengths.
    ''' </summary>
    Private Sub tosider(ByVal V1 As Double, ByRef V2 As Double, ByRef V3 As Double, ByVal s1 As Double, ByVal s2 As Double, ByRef s3 As Double)
        Dim resultat, b1, b2, r1 As Double
        Dim antal As Integer = 0
        ' Example: V1=30, s2=10, s1=6 gives 17.32² = 300 minus 4·(100−36) = 256, so 44. The roots
        ' (17.32 ∓ 6.63)/2 are 5.34 and 11.98, both positive, so antal becomes 2.
        resultat = (((-2 * s2 * Cos(deToRa(V1))) ^ 2) - (4 * ((s2 ^ 2) - (s1 ^ 2))))
        If resultat < 0 Then
            antal = 0
        Else
            If resultat = 0 Then
                ' With a zero discriminant the single root is s2·cos(V1), which is negative and
                ' rejected when V1 is obtuse.
                r1 = (-(-2 * s2 * Cos(deToRa(V1))) / 2)
                If r1 < 0 Then
                    antal = 0
                Else
                    antal = 1
                    s3 = r1
                End If
            Else
                If resultat > 0 Then
                    b1 = ((-(-2 * s2 * Cos(deToRa(V1))) - Math.Sqrt(resultat)) / 2)
                    b2 = ((-(-2 * s2 * Cos(deToRa(V1))) + Math.Sqrt(resultat)) / 2)
                    If b1 < 0 And b2 < 0 Then
                        antal = 0
                    Else
                        If b1 < 0 Then
                            antal = 1
                            s3 = b2
                        Else
                            If b2 < 0 Then
                                antal = 1
                                s3 = b1
                            Else
                                antal = 2 'to forskellige trekanter. en hvor c hedder b1 og en hvor c hedder b2
                            End If
                        End If
                    End If
                End If
            End If
        End If
        If antal = 0 Then
            MsgBox("De indtastede data giver ikke en trekant", MsgBoxStyle.Information)
            good = False
        Else
            If antal = 1 Then
                ' V2 is the angle opposite s2, found from all three sides; V3 then comes from the
                ' 180 degree sum.
                V2 = cosAn(s2, s3, s1)
                V3 = angles(V1, V2)
            Else
                If antal = 2 Then
                    Dim v11, v22, v33, v44 As Double
                    v11 = cosAn(s2, b1, s1)
                    v33 = angles(V1, v11)
                    v22 = cosAn(s2, b2, s1)
                    v44 = angles(V1, v22)
                Else
                    MsgBox("Error Error Error", MsgBoxStyle.Critical)
                    good = False
                End If
            End If
        End If
        ' printResults runs on every path, failures included, and re-shows the fields rounded.
        printResults()
    End Sub
    Private Sub forskelligedata(ByVal V1 As Double, ByRef V2 As Double, ByRef V3 As Double, ByRef s1 As Double, ByVal s2 As Double, ByVal s3 As Double)
        ' Side-angle-side: s1 comes from the law of cosines and V2 from all three sides. With
        ' s2=3, s3=4 and V1=90, s1 is 5 and V2 = cosAn(3,4,5) = 36.87.
        s1 = cosSi(s2, s3, V1)
        V2 = cosAn(s2, s3, s1)
        V3 = angles(V1, V2)
        printResults()
    End Sub
    ''' <summary>
    ''' Two angles and the side opposite the first. V3 comes from the 180 degree sum, and the law
    ''' of sines gives the other two sides.
    ''' </summary>
    Private Sub tovinkler(ByVal V1 As Double, ByVal V2 As Double, ByRef V3 As Double, ByVal s1 As Double, ByRef s2 As Double, ByRef s3 As Double)
        ' Example: V1=30, V2=60, s1=5 gives V3=90, s2 = 5·sin60/sin30 = 8.66 and s3 =
        ' 5·sin90/sin30 = 10.
        V3 = angles(V1, V2)
        s2 = sinSi(s1, V2, V1)
        s3 = sinSi(s1, V3, V1)
        printResults()
    End Sub
    ''' <summary>
    ''' Two angles and the side between them, which is s3, opposite the third angle V3.
    ''' </summary>
    Private Sub enside(ByVal V1 As Double, ByVal V2 As Double, ByRef V3 As Double, ByRef s1 As Double, ByRef s2 As Double, ByVal s3 As Double)
        ' Example: V1=50, V2=60, s3=10 gives V3=70, s1 = 10·sin50/sin70 = 8.15 and s2 =
        ' 10·sin60/sin70 = 9.22.
        V3 = angles(V1, V2)
        s1 = sinSi(s3, V1, V3)
        s2 = sinSi(s3, V2, V3)
        printResults()
    End Sub
    Private Sub tresider(ByVal a As Double, ByVal b As Double, ByVal c As Double)
        ' Only a flat set, where one side exactly equals the sum of the other two, is rejected
        ' here. Each angle uses cosAn with its opposite side first, so 3, 4, 5 gives 36.87, 53.13
        ' and 90.
        If Not a + b = c And Not b + c = a And Not c + a = b Then
            vA = cosAn(a, b, c)
            vB = cosAn(b, c, a)
            vC = cosAn(c, a, b)
            printResults()
        Else
            MsgBox("De indtastede data giver ikke en trekant", MsgBoxStyle.Information)
            good = False
        End If
    End Sub
    Private Sub printResults()
        ' Rounds to two decimals with Math.Round's default to-even rule. The Double is turned into
        ' text in the current culture, the same culture CDbl reads it back with.
        sa.Text = Math.Round(asi, 2)
        sb.Text = Math.Round(bsi, 2)
        sc.Text = Math.Round(csi, 2)
        aa.Text = Math.Round(vA, 2)
        ba.Text = Math.Round(vB, 2)
        ca.Text = Math.Round(vC, 2)
    End Sub

    ''' <summary>
    ''' Law of sines: the side opposite angle va, given side b opposite angle vb. As the Default
    ''' property it also makes the form indexable with three arguments. A vb of 0 or 180 makes the
    ''' divisor zero.
    ''' </summary>
    Default Public ReadOnly Property sinSi(ByVal b As Double, ByVal va As Double, ByVal vb As Double) As Double
        Get
            Return b * Sin(deToRa(va)) / Sin(deToRa(vb))
        End Get
    End Property

    ''' <summary>
    ''' Angle opposite a, given side b and its opposite angle bv. Asin yields only the solution
    ''' between −90 and 90 degrees, and NaN when the ratio exceeds 1.
    ''' </summary>
    Public ReadOnly Property sinAn(ByVal a As Double, ByVal b As Double, ByVal bv As Double) As Double
        Get
            Return raToDe(Math.Asin(a * Sin(deToRa(bv)) / b))
        End Get
    End Property

    ''' <summary>
    ''' Third angle from the 180 degree sum; 40 and 60 give 80, and nothing stops a negative result.
    ''' </summary>
    Public ReadOnly Property angles(ByVal V1 As Double, ByVal V2 As Double) As Double
        Get
            Return 180 - V1 - V2
        End Get
    End Property

    ''' <summary>
    ''' Law of cosines for the angle opposite a. Sides that cannot meet, such as 1, 1, 3, put the
    ''' ratio at 1.5, outside Acos's range, giving NaN.
    ''' </summary>
    Public ReadOnly Property cosAn(ByVal a As Double, ByVal b As Double, ByVal c As Double) As Double
        Get
            Return raToDe(Math.Acos(((b ^ 2) + (c ^ 2) - (a ^ 2)) / (2 * b * c)))
        End Get
    End Property

    ''' <summary>
    ''' Law of cosines for the side opposite angle av, which lies between sides b and c.
    ''' </summary>
    Public ReadOnly Property cosSi(ByVal b As Double, ByVal c As Double, ByVal av As Double) As Double
        Get
            Return Math.Sqrt((b ^ 2) + (c ^ 2) - (2 * b * c * Cos(deToRa(av))))
        End Get
    End Property

    Public ReadOnly Property deToRa(ByVal v As Double) As Double
        Get
            ' 180 degrees becomes π.
            Return 2 * PI * (v / 360)
        End Get
    End Property

    Public ReadOnly Property raToDe(ByVal v As Double) As Double
        Get
            ' Inverse of deToRa; π becomes 180.
            Return v * 360 / (2 * PI)
        End Get
    End Property

    Private Sub ct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct.Click
        ' Cancel keeps the colour: the dialog's own colour may be an older pick or its default.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ct.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub cf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cf.Click
        ' Like ct_Click, Cancel keeps the current colour.
        If ColorDialog2.ShowDialog() = DialogResult.OK Then
            cf.BackColor = ColorDialog2.Color
        End If
    End Sub

    Private Sub cb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb.Click
        If ColorDialog3.ShowDialog() = DialogResult.OK Then
            cb.BackColor = ColorDialog3.Color
        End If
    End Sub


    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' good is cleared so the caller sees no result, and the Cancel result ends ShowDialog as
        ' Button1_Click's OK does.
        good = False
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Empties the six fields and sets uppercase labels for reuse of the hidden instance. Unlike
    ''' Button2 it leaves the chosen colours alone.
    ''' </summary>
    Public Sub prepare()
        sa.Text = ""
        sb.Text = ""
        sc.Text = ""
        aa.Text = ""
        ba.Text = ""
        ca.Text = ""
        la.Text = "A"
        lb.Text = "B"
        lc.Text = "C"
        stopInput()
    End Sub

    Private Sub Settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
