Imports System.Linq

''' <summary>
''' The arc segment: FormArc (job 19) and Form1's Geom + page (job 14). Combo items are 1 radius,
''' 2 arc, 3 chord, 4 height, 5 angle, 6 apothem, 7 circumference.
''' </summary>
Public Class ArcTests
    ''' <summary>
    ''' Reuses the open FormArc, opening one through the menu only when none is open or it was
    ''' closed. f is read again from frmArc after the click because the local still holds Nothing or
    ''' the disposed window. Both combo choices are set before the values, and Button6 then computes
    ''' from them.
    ''' </summary>
    Private Shared Function Arc(ByVal first As Integer, ByVal firstValue As String, ByVal other As Integer, ByVal otherValue As String) As FormArc
        Dim f = frmArc
        If f Is Nothing OrElse f.IsDisposed Then
            Start().ArcToolStripMenuItem.PerformClick()
            f = frmArc
        End If
        f.ComboBox1.SelectedIndex = first
        f.ComboBox2.SelectedIndex = other
        f.TextBoxInput1.Text = firstValue
        f.TextBoxInput2.Text = otherValue
        f.Button6.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' Values are matched to boxes by position, and one tolerance applies to every box. values
    ''' needs at least as many entries as boxes, or the loop runs past its end.
    ''' </summary>
    Private Shared Sub ExpectSegment(ByVal boxes() As TextBox, ByVal tolerance As Double, ByVal ParamArray values() As Double)
        For i = 0 To boxes.Length - 1
            ExpectNear(values(i), boxes(i).Text, tolerance)
        Next
    End Sub

    ''' <summary>
    ''' The order is radius, angle, chord, height, apothem, arc, area, circumference, which every
    ''' ExpectSegment call follows.
    ''' </summary>
    Private Shared Function Boxes(ByVal f As FormArc) As TextBox()
        Return New TextBox() {f.TextBoxRadius, f.TextBoxAngle, f.TextBoxWidth, f.TextBoxHeight, f.TextBoxApothem, f.TextBoxArc, f.TextBoxArea, f.TextBoxCircumference}
    End Function

    ''' <summary>
    ''' FormArc and Form1 are separate types with controls of the same names, so each needs its own
    ''' overload.
    ''' </summary>
    Private Shared Function Boxes(ByVal f As Form1) As TextBox()
        Return New TextBox() {f.TextBoxRadius, f.TextBoxAngle, f.TextBoxWidth, f.TextBoxHeight, f.TextBoxApothem, f.TextBoxArc, f.TextBoxArea, f.TextBoxCircumference}
    End Function

    Public Sub SegmentFromTwoElements()
        ' Radius 10, angle 60: chord 2 * 10 * sin 30 = 10, apothem 10 * cos 30 = 8.660, arc
        ' 62.832 * 60 / 360 = 10.472, area 52.360 - 43.301 = 9.059.
        Dim f = Arc(1, "10", 5, "60")
        ' Height is radius minus apothem, 10 - 8.660 = 1.340, and circumference is 2 * pi * 10 =
        ' 62.832.
        ExpectSegment(Boxes(f), 0.002, 10, 60, 10, 1.34, 8.66, 10.472, 9.059, 62.832)
        Expect(True, f.PictureBoxArc.Image IsNot Nothing)
        ' Chord 8, height 2: radius (16 + 4) / 4 = 5, apothem 3, angle 2 * acos 0.6 = 106.260.
        Arc(3, "8", 4, "2")
        ' The result is not kept because frmArc is still open, so f is the same window. Height 5 -
        ' 3 = 2. The arc is 5 * 1.8546 rad = 9.273, and the area is 23.182 - 4 * 3 = 11.182.
        ExpectSegment(Boxes(f), 0.002, 5, 106.26, 8, 2, 3, 9.273, 11.182, 31.416)
        ' Arc 1.5708 over chord 1.4142 is about a quarter of the unit circle (90.005 degrees); the
        ' search stops within 0.0001 of the half chord.
        Arc(2, "1.5708", 3, "1.4142")
        ' Height is 1 - 0.707 = 0.293 and the area is pi / 4 - 0.5 = 0.285. The wider 0.05
        ' tolerance allows for the search's stopping error.
        ExpectSegment(Boxes(f), 0.05, 1, 90.005, 1.414, 0.293, 0.707, 1.571, 0.285, 6.283)
        ' Radius 10, angle 170: arc 29.671, apothem 10 * cos 85 = 0.872, chord 19.924, area
        ' 148.353 - 9.962 * 0.872 = 139.671.
        Arc(2, "29.6706", 6, "0.871557")
        ExpectSegment(Boxes(f), 0.01, 10, 170, 19.924, 9.128, 0.872, 29.671, 139.671, 62.832)
        ' None of the four valid pairs may raise a message.
        Expect(0, Messages.Count)
        ' The keypad types into the box chosen last.
        f.ComboBox2.SelectedIndex = 4
        Press(f, "OnMouseDown", 10, 2, 12, 5, 12, 11, 11, 7)
        Expect("27", f.TextBoxInput2.Text)
    End Sub

    Public Sub SegmentRefusals()
        ' An angle over 180 is refused with a message.
        Arc(1, "10", 5, "181")
        Expect("Input of Angle value must not exceed 180.", Messages.Last())
        ' An arc cannot equal its chord, so arc 5 with chord 5 is refused.
        Arc(2, "5", 3, "5")
        Expect("Incompatible input(a).", Messages.Last())
        ' The refusal also empties the radius box that the earlier run had filled.
        Expect("", frmArc.TextBoxRadius.Text)
    End Sub

    ''' <summary>
    ''' Form1's page inputs are reached by their field names. As in Arc, the combo choices are set
    ''' before the values.
    ''' </summary>
    Private Shared Function Form1Arc(ByVal f As Form1, ByVal first As Integer, ByVal firstValue As String, ByVal other As Integer, ByVal otherValue As String) As Form1
        f.ComboBox1.SelectedIndex = first
        f.ComboBox2.SelectedIndex = other
        CType(Field(f, "numtextboxinput1"), TextBox).Text = firstValue
        CType(Field(f, "numtextboxinput2"), TextBox).Text = otherValue
        f.Button6.PerformClick()
        Return f
    End Function

    Public Sub Form1PageSegmentAndRefusals()
        Start()
        Dim f = frmCalculator
        f.TabControl1.SelectedTab = f.TabPage5
        Form1Arc(f, 1, "10", 5, "60")
        ' These are the same four cases and tolerances as SegmentFromTwoElements, so the page and
        ' FormArc must agree.
        ExpectSegment(Boxes(f), 0.002, 10, 60, 10, 1.34, 8.66, 10.472, 9.059, 62.832)
        Form1Arc(f, 3, "8", 4, "2")
        ExpectSegment(Boxes(f), 0.002, 5, 106.26, 8, 2, 3, 9.273, 11.182, 31.416)
        Form1Arc(f, 2, "1.5708", 3, "1.4142")
        ExpectSegment(Boxes(f), 0.05, 1, 90.005, 1.414, 0.293, 0.707, 1.571, 0.285, 6.283)
        Form1Arc(f, 2, "29.6706", 6, "0.871557")
        ExpectSegment(Boxes(f), 0.01, 10, 170, 19.924, 9.128, 0.872, 29.671, 139.671, 62.832)
        Expect(0, Messages.Count)
        ' A second visit to the page keeps its one set of boxes and choices.
        f.TabControl1.SelectedTab = f.TabPage1
        f.TabControl1.SelectedTab = f.TabPage5
        ' Eight items are the seven listed choices plus the one at index 0. Leaving the page and
        ' returning must not add to them.
        Expect(8, f.ComboBox1.Items.Count)
        Expect(2, f.TabPage5.Controls.OfType(Of Form1.NumericTextBox)().Count())
        Form1Arc(f, 1, "10", 5, "181")
        Expect("Input of Angle value must not exceed 180.", Messages.Last())
        Form1Arc(f, 2, "5", 3, "5")
        Expect("Incompatible input*.", Messages.Last())
    End Sub
End Class
