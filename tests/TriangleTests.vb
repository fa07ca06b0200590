Imports System.Linq
Imports System.Text.RegularExpressions

''' <summary>
''' The right triangle and the Triangle and Sin/cos/tan inputs of Form1's Geom page (job 13), and
''' FormIrrTriangle (job 18). The 30 degree triangle has hypotenuse 10, adjacent 8.660254 and
''' opposite 5.
''' </summary>
Public Class TriangleTests
    Private Shared Function Triangle() As Form1
        Start().TrianglerightangleToolStripMenuItem.PerformClick()
        Return frmTriangle
    End Function

    Public Sub RightTriangleFromEachPair()
        Dim f = Triangle()
        Dim values() As String = {"30", "10", "8.660254", "5"}
        Dim expected() As Double = {30, 10, 8.660254, 5}
        Dim buttons() As Button = {f.TrigButton3, f.TrigButton4, f.TrigButton5, f.TrigButton6}
        For first = 0 To 3
            For other = 0 To 3
                If first = other Then Continue For
                f.TrigListBox1.SelectedIndex = first
                f.TrigListBox2.SelectedIndex = other
                f.TrigTextBox1.Text = values(first)
                f.TrigTextBox2.Text = values(other)
                For wanted = 0 To 3
                    Expect(wanted <> first AndAlso wanted <> other, buttons(wanted).Enabled)
                    If Not buttons(wanted).Enabled Then Continue For
                    buttons(wanted).PerformClick()
                    ExpectNear(expected(wanted), f.TrigTextBox3.Text)
                Next
            Next
        Next
        f.TrigTextBox2.Text = ""
        f.TrigButton3.PerformClick()
        Expect("You must specify two values.", Messages.Single())
        ' A second visit to the page adds no second set of choices.
        f.TabControl1.SelectedTab = f.TabPage1
        f.TabControl1.SelectedTab = f.TabPage4
        Expect(4, f.TrigListBox1.Items.Count)
    End Sub

    ''' <summary>
    ''' Runs the Triangle button with one input and returns the area and the height from its result.
    ''' </summary>
    Private Shared Function OtherTriangle(ByVal f As Form1, ByVal input As String) As Double()
        Messages.Clear()
        Answer(input)
        f.ButtonTriangleCalc.PerformClick()
        Dim m = Regex.Match(Messages.Single(), "Area = ([0-9.]+)\r\nHeight \(right-angle to [0-9.]+ side = ([0-9.]+)")
        Return New Double() {CDbl(m.Groups(1).Value), CDbl(m.Groups(2).Value)}
    End Function

    Public Sub TriangleInputAsSidesOrAngle()
        Dim f = Triangle()
        ' 3;4;5: Heron gives sqrt(6 * 3 * 2 * 1) = 6, and the height on side 5 is 12 / 5.
        Dim r = OtherTriangle(f, "3;4;5")
        ExpectNear(6, r(0))
        ExpectNear(2.4, r(1))
        ' 18 degrees between sides 150 and x, 180 opposite: x = 142.66 + 173.93 = 316.588, and the
        ' area is 150 * 316.588 * sin 18 / 2 = 7337.33.
        r = OtherTriangle(f, "18deg;150;180")
        ExpectNear(7337.33, r(0), 0.05)
        ' 120 degrees between sides 5 and x, 7 opposite: 49 = 25 + x^2 + 5x gives x = 3, area
        ' 5 * 3 * sin 120 / 2 = 6.495 and height 2 * 6.495 / 7 = 1.856 on side 7.
        r = OtherTriangle(f, "120deg;5;7")
        ExpectNear(6.495, r(0), 0.01)
        ExpectNear(1.856, r(1), 0.01)
        Messages.Clear()
        Answer("1;2;10")
        f.ButtonTriangleCalc.PerformClick()
        Expect("Error**: incompatible entries.", Messages.Single())
    End Sub

    Public Sub SinCosTanOfOneNumber()
        Dim f = Triangle()
        Answer("0.5")
        f.ButtonSinCosTan.PerformClick()
        Dim lines = Messages.Single().Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Dim expected() As Double = {Math.Sin(0.5), Math.Cos(0.5), Math.Tan(0.5), Math.Asin(0.5), Math.Acos(0.5), Math.Atan(0.5)}
        For i = 0 To 5
            ExpectNear(expected(i), lines(i).Split(ControlChars.Tab)(1), 0.000001)
        Next
        Messages.Clear()
        Answer("-2")
        f.ButtonSinCosTan.PerformClick()
        Expect("The value must not be zero or negative.", Messages.Single())
    End Sub

    Private Shared Function Irregular() As FormIrrTriangle
        Start().TriangleIrregularToolStripMenuItem.PerformClick()
        Return frmTriangle2
    End Function

    Private Shared Sub Solve(ByVal f As FormIrrTriangle, ByVal a As String, ByVal b As String, ByVal c As String, ByVal kinds As String)
        f.TextBoxSideA.Text = a
        f.TextBoxSideB.Text = b
        f.TextBoxSideC.Text = c
        f.BoxSideA.SelectedIndex = CInt(kinds.Substring(0, 1))
        f.BoxSideB.SelectedIndex = CInt(kinds.Substring(1, 1))
        f.BoxSideC.SelectedIndex = CInt(kinds.Substring(2, 1))
        f.Button1.PerformClick()
    End Sub

    Public Sub IrregularTriangleFromSidesAndAngles()
        Dim f = Irregular()
        ' 3, 4, 5: right angle between a and b, area 6, heights 4, 3 and 12 / 5.
        Solve(f, "3", "4", "5", "000")
        Expect("Side:   A=3   B=4   C=5", f.LabelSides.Text)
        Expect("Height: A=4   B=3   C=2.4", f.LabelHeights.Text)
        Expect("Angle:  AB=90   AC=53.13   BC=36.87", f.LabelAngles.Text)
        Expect("Area:   6", f.LabelArea.Text)
        ' a = 3, b = 4 and the angle between them of 90 give c = 5.
        Solve(f, "3", "4", "90", "001")
        Expect("Side:   A=3   B=4   C=5", f.LabelSides.Text)
        ' c = 10 with 45 degrees at both ends: a = b = 10 / sqrt 2 = 7.071, area 25.
        Solve(f, "45", "45", "10", "110")
        Expect("Side:   A=7.071   B=7.071   C=10", f.LabelSides.Text)
        Expect("Area:   25", f.LabelArea.Text)
        Expect(0, Messages.Count)
        Raise(f.TextBoxSideB, "OnClick", EventArgs.Empty)
        Press(f, "OnMouseDown", 10, 1, 12, 5)
        Expect("1.5", f.TextBoxSideB.Text)
        ' b longest with an obtuse angle between a and c: cos AC = (9 + 16 - 36) / 24.
        Solve(f, "3", "6", "4", "000")
        Expect("Angle:  AB=36.336   AC=117.28   BC = 26.384", f.LabelAngles.Text)
        ' A refused key in side a is only dropped.
        Dim key As New KeyPressEventArgs("a"c)
        Raise(f.TextBoxSideA, "OnKeyPress", key)
        Expect(True, key.Handled)
        Expect(0, Messages.Count)
        ' 1 + 2 is shorter than 10: no triangle.
        Solve(f, "1", "2", "10", "000")
        Expect("Calculation error", Messages.Single())
        Messages.Clear()
        ' An angle of 180 leaves no triangle.
        Solve(f, "3", "4", "180", "001")
        Expect("Calculation error", Messages.Single())
    End Sub
End Class
