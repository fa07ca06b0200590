''' <summary>
''' Solves a triangle from three input boxes, each of which holds either a side length or an angle
''' in degrees, as set by the combo box beside it. Button1_Click reads the boxes and the combo
''' indexes. With at most one angle it calls calculatetriangle; with two angles it calls
''' doubleangle, which finds the missing sides and then calls calculatetriangle with all three
''' sides. calculatetriangle writes the sides, heights, angles and area into four labels. An
''' on-screen keypad built at load, the edit menu, and the text box handlers all act on the box held
''' in tb, which follows whichever side box was last clicked or focused.
''' </summary>
Public Class FormIrrTriangle
    ''' <summary>
    ''' Target of the keypad and the edit menu. The Click and GotFocus handlers of the three side
    ''' boxes set it, and it stays Nothing until one of them runs. In that case keypad presses beep
    ''' and menu items do nothing, because of their Try blocks.
    ''' </summary>
    Public tb As TextBox
    ''' <summary>
    ''' Index meaning: 0 to 9 are digits, 10 clears, 11 deletes the last character, 12 adds decsep,
    ''' 13 adds a minus and is disabled at load, 14 sends Tab. The mouse handler finds a key by its
    ''' position in this array, so the order carries meaning.
    ''' </summary>
    Dim b(14) As PictureBox ' Array of buttons
    Private Sub FormIrrTriangle_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub
    ''' <summary>
    ''' Each combo box gets two entries, and its index is passed on as the mode of its value: 0 for
    ''' a side, 1 for an angle.
    ''' </summary>
    Private Sub FormIrrTriangle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 510
        Me.Height = 380
        Me.Left = 0
        Me.Top = 68
        ButtonNr.Visible = False
        BoxSideA.Items.Add("Side a")
        BoxSideA.Items.Add("Angle BC")
        BoxSideA.SelectedIndex = 0
        BoxSideB.Items.Add("Side b")
        BoxSideB.Items.Add("Angle AC")
        BoxSideB.SelectedIndex = 0
        BoxSideC.Items.Add("Side c")
        BoxSideC.Items.Add("Angle AB")
        BoxSideC.SelectedIndex = 0
        Dim topMargin, leftMargin, buttonWidth As Integer
        buttonWidth = 46
        topMargin = 6
        leftMargin = 6
        ' Panel size fits the 3 by 5 key grid: 6 + 3 * 46 = 144 wide and 6 + 5 * 46 = 236 high,
        ' inside 149 by 240.
        Panel1.Width = 149
        Panel1.Height = 240

        ' The keypad is a grid with a pitch of buttonWidth = 46 and buttons of buttonWidth - 2, which
        ' leaves a 2 pixel gap. For 0 to 9 the array index equals the digit, because the mouse
        ' handler appends the index itself. The 7 to 9 row is on top, as on a calculator pad.
        For i As Integer = 0 To 14
            b(i) = New PictureBox
            b(i).SizeMode = PictureBoxSizeMode.Normal
            b(i).BackColor = Color.Black
            Select Case i
                Case 0
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 3 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 1
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 2 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 2
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 2 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 3
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 2 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 4
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 1 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 5
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 1 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 6
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 1 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 7
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 0 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 8
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 0 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 9
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 0 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                ' Keys 10 to 14 fill the spaces around 0. Key 11 is at the left and key 10 in the
                ' middle of the last row, key 14 at its right, and keys 12 and 13 sit beside 0.
                ' Their images come from other slots of ImageList2 than their own index.
                Case 10
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 4 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(17) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 11
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 4 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(18) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 12
                    b(i).Left = leftMargin + buttonWidth * 1 : b(i).Top = topMargin + buttonWidth * 3 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(10) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 13
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 3 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(25) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                    ' The minus key is built and wired like the others but disabled, so it takes
                    ' no clicks.
                    b(i).Enabled = False
                Case 14
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 4 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(27) : b(i).Visible = True
                    Panel1.Controls.Add(b(i))
            End Select
            ' Every key sends MouseDown to the same handler, which tells the keys apart by their
            ' array index.
            AddHandler b(i).MouseDown, AddressOf ButtonNr_mousedown
        Next
        ' Result labels start empty, and only a successful calculatetriangle fills them.
        LabelSides.Text = ""
        LabelHeights.Text = ""
        LabelAngles.Text = ""
        LabelArea.Text = ""
    End Sub
    ''' <summary>
    ''' A sel value of 1 marks the matching value as an angle in degrees, and 0 marks it as a side.
    ''' The function returns False without writing the labels when input is invalid, and returns
    ''' True after writing all four labels.
    ''' </summary>
    Public Function calculatetriangle(ByVal selA As Integer, ByVal selB As Integer, ByVal selC As Integer, ByVal sideA As Double, ByVal sideB As Double, ByVal sideC As Double) As Boolean
        Dim radians As Double = 0
        ' A contains BC
        ' B contains AC
        ' C contains AB
        Dim Aa, Ab, Ac As Double '  Known angle values 
        Aa = 0
        Ab = 0
        Ac = 0
        Dim decimals As Integer = 3
        Try
            ' These checks run before the angles are separated out, so a given angle must also be
            ' above 0. Together with the checks below, every angle ends up strictly between 0 and
            ' 180.
            If sideA <= 0 Then Return False
            If sideB <= 0 Then Return False
            If sideC <= 0 Then Return False

            '--------------------------------- Take the values specified as angles
            If selA = 1 Then Aa = sideA ' Angles are specified
            If selB = 1 Then Ab = sideB
            If selC = 1 Then Ac = sideC
            ' Remove the sides specified as angles.
            If selA = 1 Then sideA = 0
            If selB = 1 Then sideB = 0
            If selC = 1 Then sideC = 0
            ' First do some initial checks:
            If Aa >= 180 Then Return False ' Init error - angle >=180
            If Ab >= 180 Then Return False ' Init error - angle >=180
            If Ac >= 180 Then Return False ' Init error - angle >=180
            ' After these two checks at most one angle remains, so the other two values are sides,
            ' as each law-of-cosines block below requires.
            If Aa > 0 And (Ab > 0 Or Ac > 0) Then Return False ' Only one angle allowed.
            If Ab > 0 And Ac > 0 Then Return False ' Only allowed to specify one angle when angles are allowed 
            '-------------------------------- Calculate sides if angles are specified
            If Ab > 0 Then
                If sideB = 0 Then
                    Dim x As Double = 0
                    Dim y2 As Double = 0
                    radians = Ab / 180 * Math.PI
                    y2 = Math.Sin(radians) * sideC
                    x = Math.Cos(radians) * sideC
                    sideB = Math.Sqrt(Math.Pow((sideA - x), 2) + Math.Pow(y2, 2))
                End If
            End If
            ' Same construction for the angle between b and c, giving side a from b and c.
            If Aa > 0 Then
                If sideA = 0 Then
                    Dim x As Double = 0
                    Dim y2 As Double = 0
                    radians = Aa / 180 * Math.PI
                    y2 = Math.Sin(radians) * sideC
                    x = Math.Cos(radians) * sideC
                    sideA = Math.Sqrt(Math.Pow((sideB - x), 2) + Math.Pow(y2, 2))
                End If
            End If
            ' Same construction for the angle between a and b, giving side c from a and b.
            If Ac > 0 Then
                If sideC = 0 Then
                    Dim x As Double = 0
                    Dim y2 As Double = 0
                    radians = Ac / 180 * Math.PI
                    y2 = Math.Sin(radians) * sideB
                    x = Math.Cos(radians) * sideB
                    sideC = Math.Sqrt(Math.Pow((sideA - x), 2) + Math.Pow(y2, 2))
                End If
            End If
            If sideA = 0 Or sideB = 0 Or sideC = 0 Then Return False
            Dim Area, hA, hB, hC As Double
            Area = 0
            hA = 0 ' Heigth between side a and the opposite angle (yes I know, hA really has not got to be between a and A, just letting it be.
            hB = 0
            hC = 0
            ' s is declared Single, so Heron's formula uses the semiperimeter at single precision.
            Dim s As Single = (sideA + sideB + sideC) / 2 ' Semiperimeter 
            ' Heron's formula; the heights are derived from it before it is rounded for display. For
            ' 3, 4, 5: s = 6, Area = sqrt(6*3*2*1) = 6, and hA = 12 / 3 = 4. Sides that break the
            ' triangle inequality give no area.
            Area = Math.Sqrt(s * (s - sideA) * (s - sideB) * (s - sideC)) ' Area calculated as Heron's fomula
            ' The square root of a negative product gives NaN rather than an exception, so this
            ' check is what rejects impossible sides. Example: 1, 2, 5 gives s = 4 and s - 5 = -1.
            If Double.IsNaN(Area) Then Return False
            ' Each height comes from area = side * height / 2 and is the perpendicular onto the
            ' named side.
            hA = Area * 2 / sideA
            hB = Area * 2 / sideB
            hC = Area * 2 / sideC
            '--------------------------------------Angles
            Dim x2 As Single
            x2 = 0
            Dim strAngle As String = "" ' String with 3 words - alfa beta gamma
            ' When c is strictly longest, both angles at its ends are acute, so the foot of hC
            ' lies on c and each acos projection gives the true angle. Trace for 3, 4, 5: hC =
            ' 2.4, x2 = sqrt(16 - 5.76) = 3.2 and acos(0.8) = 36.87, the angle between b and c
            ' held in Ab. Then x2 = 1.8 and acos(0.6) = 53.13, the angle between a and c held in
            ' Aa. The remainder is 90.
            If sideC > sideA And sideC > sideB Then '  sideC is longest side 
                x2 = Math.Sqrt((sideB * sideB) - (hC * hC)) '  x2=distance from b to x up to C
                radians = Math.Acos(x2 / sideB)
                Ab = (radians) * 180 / Math.PI
                x2 = Math.Sqrt((sideA * sideA) - (hC * hC))
                radians = Math.Acos(x2 / sideA)
                Aa = (radians) * 180 / Math.PI
                Ac = 180 - Aa - Ab
                ' Each label names the two sides enclosing its angle, so AB takes Ac, AC takes Aa
                ' and BC takes Ab in this branch.
                strAngle = "AB=" & Math.Round(Ac, decimals) & "   AC=" & Math.Round(Aa, decimals) & "   BC=" & Math.Round(Ab, decimals)
            Else
                ' Otherwise a or b is longest, or c ties with another side, and the height onto a
                ' is used instead. The projection of b gives the angle between a and b, held in
                ' Aa. The projection of c gives the angle between a and c, held in Ab.
                x2 = Math.Sqrt((sideB * sideB) - (hA * hA))
                radians = Math.Acos(x2 / sideB)
                Aa = (radians) * 180 / Math.PI
                x2 = Math.Sqrt((sideC * sideC) - (hA * hA))
                radians = Math.Acos(x2 / sideC)
                Ab = (radians) * 180 / Math.PI
                ' When b is the longest side and the angle between a and c is obtuse, the height
                ' falls outside side a and acos gives the acute supplement.
                If sideB * sideB > sideA * sideA + sideC * sideC Then Ab = 180 - Ab
                ' Example a = 3, b = 6, c = 4: area is about 5.333 and hA about 3.556. Aa =
                ' acos(4.833 / 6), about 36.34. Ab is first about 62.72 and becomes 117.28,
                ' because 36 > 25. Ac is then about 26.38.
                Ac = 180 - Aa - Ab
                ' In this branch the labels take the variables in the other order: AB from Aa, AC
                ' from Ab, BC from Ac.
                strAngle = "AB=" & Math.Round(Aa, decimals) & "   AC=" & Math.Round(Ab, decimals) & "   BC = " & Math.Round(Ac, decimals)
            End If
            ' Values are rounded to three decimals only for display; the computed values
            ' themselves are not rounded.
            LabelSides.Text = "Side:   A=" & Math.Round(sideA, decimals) & "   B=" & Math.Round(sideB, decimals) & "   C=" & Math.Round(sideC, decimals)
            LabelHeights.Text = "Height: A=" & Math.Round(hA, decimals) & "   B=" & Math.Round(hB, decimals) & "   C=" & Math.Round(hC, decimals)
            LabelAngles.Text = "Angle:  " & strAngle
            LabelArea.Text = "Area:   " & Math.Round(Area, decimals)
            Return True
        Catch ex As Exception
            ' Any exception in the calculation ends as False, which the caller reports as a
            ' calculation error.
            Return False
        End Try
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' All three boxes must pass IsNumeric whether they hold sides or angles.
        If IsNumeric(TextBoxSideA.Text) = False Or IsNumeric(TextBoxSideB.Text) = False Or IsNumeric(TextBoxSideC.Text) = False Then
            MessageBox.Show("Please enter the values for the three (3) sides of the triangle.", "Triangle", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim rc As Boolean = False
        Dim sel As String = ""

        ' Any two boxes in angle mode go to doubleangle, and all three in angle mode do too,
        ' because the first test already matches. One angle or none goes to calculatetriangle,
        ' which rejects extra angles itself.
        If BoxSideA.SelectedIndex = 1 And BoxSideB.SelectedIndex = 1 Then
            sel = "B"
        ElseIf BoxSideA.SelectedIndex = 1 And BoxSideC.SelectedIndex = 1 Then
            sel = "B"
        ElseIf BoxSideB.SelectedIndex = 1 And BoxSideC.SelectedIndex = 1 Then
            sel = "B"
        Else
            sel = "A"
        End If

        If sel = "A" Then
            ' The Text strings are passed into Double parameters and converted implicitly by VB
            ' under the current culture.
            rc = calculatetriangle(BoxSideA.SelectedIndex, BoxSideB.SelectedIndex, BoxSideC.SelectedIndex, TextBoxSideA.Text, TextBoxSideB.Text, TextBoxSideC.Text)
        ElseIf sel = "B" Then ' Two angles are present.
            rc = doubleangle(BoxSideA.SelectedIndex, BoxSideB.SelectedIndex, BoxSideC.SelectedIndex, TextBoxSideA.Text, TextBoxSideB.Text, TextBoxSideC.Text)
        End If
        If rc = False Then
            MessageBox.Show("Calculation error", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End If
    End Sub
    ''' <summary>
    ''' The Handles clause also ties the hidden ButtonNr to this handler. Because it is not in b,
    ''' IndexOf gives -1 and b(-1) throws into the Catch. Any other failure, such as tb being
    ''' Nothing, also ends in a beep.
    ''' </summary>
    Private Sub ButtonNr_mousedown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNr.MouseDown
        Try
            Dim n As Integer = Array.IndexOf(b, sender)
            b(n).BorderStyle = BorderStyle.FixedSingle

            ' DoEvents lets the frame drawn around the pressed key paint before the text changes
            ' and the frame is removed again.
            Application.DoEvents()
            If n = 10 Then ' CE
                tb.Text = ""
            ElseIf n = 11 Then ' DEL
                ' An empty box is left alone, because Substring with a length of -1 would throw.
                If tb.Text <> "" Then tb.Text = tb.Text.Substring(0, tb.Text.Length - 1)
            ElseIf n = 12 Then ' Decimalseparator
                ' Only one decsep is allowed in a box, so a second press is ignored.
                Dim sep As Integer = tb.Text.IndexOf(decsep)
                If sep = -1 Then tb.Text = tb.Text & decsep
            ElseIf n = 13 Then
                ' A minus is only inserted into an empty box, so it can only ever lead the number.
                If tb.Text = "" Then tb.Text = "-"
            ElseIf n = 14 Then
                ' SendKeys delivers Tab to the active control, moving focus along the tab order.
                My.Computer.Keyboard.SendKeys("{TAB}")
            Else
                ' For a digit key the index itself is appended as text, so n = 7 appends "7".
                tb.Text = tb.Text & n
            End If

            ' The caret moves to the end and focus returns to tb, so keyboard typing continues
            ' after a keypad press.
            tb.SelectionStart = tb.TextLength
            tb.Focus()
            b(n).BorderStyle = BorderStyle.None
        Catch ex As Exception
            ' The pressed button's frame is cleared here too.
            If TypeOf sender Is PictureBox Then CType(sender, PictureBox).BorderStyle = BorderStyle.None
            Beep()
        End Try

    End Sub
    ''' <summary>
    ''' Both Click and GotFocus set tb, so the keypad target follows mouse clicks as well as focus
    ''' moves from Tab, Enter or the combo boxes.
    ''' </summary>
    Private Sub TextBoxSideA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSideA.Click
        tb = TextBoxSideA
    End Sub
    Private Sub TextBoxSideA_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSideA.GotFocus
        tb = TextBoxSideA
    End Sub
    Private Sub TextBoxSideB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSideB.Click
        tb = TextBoxSideB
    End Sub
    Private Sub TextBoxSideB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSideB.GotFocus
        tb = TextBoxSideB
    End Sub
    Private Sub TextBoxSideC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSideC.Click
        tb = TextBoxSideC
    End Sub
    Private Sub TextBoxSideC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxSideC.GotFocus
        tb = TextBoxSideC
    End Sub
    ' Her setter jeg h°ndelser for acceptt af kun tal i TextBoxene
    Private Sub TextBoxSideA_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSideA.KeyDown
        ' Enter moves focus around the cycle A to B to C to A. Delete clears the whole box rather
        ' than one character.
        If e.KeyCode = Keys.Enter Then
            TextBoxSideB.Focus()
        ElseIf e.KeyCode = Keys.Delete Then
            TextBoxSideA.Text = ""
        End If
    End Sub
    Private Sub TextBoxSideB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSideB.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxSideC.Focus()
        ElseIf e.KeyCode = Keys.Delete Then
            TextBoxSideB.Text = ""
        End If
    End Sub
    Private Sub TextBoxSideC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSideC.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxSideA.Focus()
        ElseIf e.KeyCode = Keys.Delete Then
            TextBoxSideC.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' IsNumeric on a single character passes digits only. Along with decsep and backspace (code
    ''' 8), everything else, including minus and letters, is discarded by setting Handled. Pasted
    ''' text goes through the menu's own check instead.
    ''' </summary>
    Private Sub TextBoxSideA_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxSideA.KeyPress
        Dim st As String = e.KeyChar ' Læg tasten i en streng 
        ' Tester at det kun er tal der er indtastet.
        If IsNumeric(st) = False And st <> decsep And Asc(st) <> 8 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxSideB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxSideB.KeyPress
        Dim st As String = e.KeyChar ' Læg tasten i en streng 
        ' Tester at det kun er tal der er indtastet.
        If IsNumeric(st) = False And st <> decsep And Asc(st) <> 8 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBoxSideC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxSideC.KeyPress
        Dim st As String = e.KeyChar ' Læg tasten i en streng 
        ' Tester at det kun er tal der er indtastet.
        If IsNumeric(st) = False And st <> decsep And Asc(st) <> 8 Then
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Two angles are given, and the box left in side mode holds the side shared by both angles.
    ''' The function places that side on an x axis, locates the apex where the two angle rays meet
    ''' by bisection, derives the other two sides, and hands all three sides to calculatetriangle.
    ''' </summary>
    Public Function doubleangle(ByVal selA As Integer, ByVal selB As Integer, ByVal selC As Integer, ByVal sideA As Double, ByVal sideB As Double, ByVal sideC As Double) As Boolean
        Dim Alength As Double = 0
        Dim Aa, Ab As Double '  Known angle values 
        Aa = 0
        Ab = 0
        Dim str As String = ""
        ' Alength is the known side, Aa is the angle at its left end and Ab the angle at its right
        ' end. str records which arrangement was used, so the final call can put the sides back in
        ' a, b, c order.
        If selC = 0 Then ' C contains length
            Alength = sideC : Aa = sideA : Ab = sideB : str = "ab"
        ElseIf selA = 0 Then ' A contains length
            Alength = sideA : Aa = sideB : Ab = sideC : str = "cb"
        ElseIf selB = 0 Then ' B contains length
            Alength = sideB : Aa = sideC : Ab = sideA : str = "ac"
        End If
        ' x1 is the trial foot of the apex, starting at the midpoint, and x is the bisection step.
        Dim x1 As Double = Alength / 2
        Dim x As Double = x1
        Dim y1 As Double = 0
        Dim y2 As Double = 0
        ' Starting rest at Alength forces a first pass when Alength is at least 0.01. A shorter
        ' side skips the loop and leaves y1 and y2 at 0, so the derived sides are 0 and
        ' calculatetriangle returns False.
        Dim rest As Double = Alength

        ' Bisection needs tan to be positive and increasing in order to know which way to move,
        ' and that holds only below 90 degrees.
        If Aa > 90 Or Ab > 90 Then
            MessageBox.Show("When two angles are specified, the angle values must not be higher than 90", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return False
        End If
        Dim radiansA, radiansB As Double
        radiansA = Aa / 180 * Math.PI
        radiansB = Ab / 180 * Math.PI
        Dim n As Integer = 0
        ' y1 is the height of the left ray above x1 and y2 the height of the right ray. When the
        ' left ray is lower, the foot moves right. The step halves each pass, so the first move is
        ' Alength / 4. The loop stops on a difference below 0.01, an exact match, or after 100
        ' passes with a message. Example: Alength 10 with 45 and 45 gives y1 = y2 = 5 on the first
        ' pass.
        While System.Math.Abs(rest) >= 0.01
            n = n + 1
            If n > 100 Then
                MessageBox.Show("Incompatible input", "Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Return False
            End If
            y1 = Math.Tan(radiansA) * x1
            y2 = Math.Tan(radiansB) * (Alength - x1)
            rest = y1 - y2
            x /= 2
            If rest < 0 Then
                x1 += x
            ElseIf rest > 0 Then
                x1 -= x
            ElseIf rest = 0 Then
                Exit While
            End If
        End While
        Dim b1, b2 As Double
        ' Each derived side runs from an end of the known side to the apex: height / sin(angle).
        ' In the 45, 45, 10 example both are 5 / 0.7071, about 7.071.
        b1 = y1 / Math.Sin(radiansA)
        b2 = y2 / Math.Sin(radiansB)
        Dim rc As Boolean = False
        ' The sides go back into a, b, c order. For "ab", b2 is a and b1 is b; for "cb", b2 is b
        ' and b1 is c; for "ac", b1 is a and b2 is c.
        If str = "ab" Then
            rc = calculatetriangle(0, 0, 0, b2, b1, Alength)
        ElseIf str = "cb" Then
            rc = calculatetriangle(0, 0, 0, Alength, b2, b1)
        ElseIf str = "ac" Then
            rc = calculatetriangle(0, 0, 0, b1, Alength, b2)
        End If
        If rc = True Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Regions of PictureBox1 select a box and its mode. Above y 50 with x between 50 and 122 sets
    ''' C to angle. In the band up to y 110, x below 80 sets side a and x above 90 sets side b.
    ''' Lower down, x below 57 sets B to angle, x above 120 sets A to angle, and the rest sets side
    ''' c. Clicks in the gaps do nothing.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Try
            If e.Y < 50 Then
                If e.X > 50 And e.X < 122 Then
                    BoxSideC.SelectedIndex = 1 ' Angle 
                    TextBoxSideC.Focus()
                End If
            ElseIf e.Y < 50 + 50 + 10 Then
                If e.X < 80 Then
                    BoxSideA.SelectedIndex = 0 ' Side 
                    TextBoxSideA.Focus()
                ElseIf e.X > 90 Then
                    BoxSideB.SelectedIndex = 0
                    TextBoxSideB.Focus()
                End If
            Else
                If e.X < 57 Then
                    BoxSideB.SelectedIndex = 1
                    TextBoxSideB.Focus()
                ElseIf e.X > 120 Then
                    BoxSideA.SelectedIndex = 1
                    TextBoxSideA.Focus()
                Else
                    BoxSideC.SelectedIndex = 0
                    TextBoxSideC.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Changing a mode moves focus to the matching box, whose GotFocus handler then makes it tb.
    ''' </summary>
    Private Sub BoxSideA_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoxSideA.SelectedIndexChanged
        TextBoxSideA.Focus()
    End Sub
    Private Sub BoxSideB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoxSideB.SelectedIndexChanged
        TextBoxSideB.Focus()
    End Sub
    Private Sub BoxSideC_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoxSideC.SelectedIndexChanged
        TextBoxSideC.Focus()
    End Sub
    ''' <summary>
    ''' The edit menu items all act on tb, and their Try blocks swallow failures such as tb being
    ''' Nothing.
    ''' </summary>
    Private Sub UndoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem2.Click
        Try
            If tb.CanUndo Then tb.Undo()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CutToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        Try
            ' Cut copies the selection, where passing False to SetDataObject keeps the data off
            ' the clipboard after the program exits. It then rebuilds Text without the selection
            ' and puts the caret where the selection began.
            If tb.SelectedText <> "" Then
                Dim dataText As String = tb.SelectedText
                Clipboard.SetDataObject(dataText, False)
                Dim selectionStart As Integer = tb.SelectionStart
                Dim selectionLength As Integer = tb.SelectionLength
                tb.Text = tb.Text.Substring(0, selectionStart) + tb.Text.Substring(selectionStart + selectionLength)
                tb.SelectionStart = selectionStart
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        Try
            ' Copy only runs when there is selected text, so an empty selection leaves the
            ' clipboard as it was.
            If tb.SelectedText <> "" Then
                Dim dataText As String = tb.SelectedText
                Clipboard.SetDataObject(dataText, False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click
        Try
            ' Only numeric clipboard text is pasted, and anything else is ignored without a
            ' message. The text is inserted at SelectionStart, selected text is not removed, and
            ' the caret ends after the inserted text.
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
                Dim gettext As String = CStr(Clipboard.GetDataObject().GetData(DataFormats.Text))
                Dim tnum As Integer = tb.SelectionStart

                If IsNumeric(gettext) = True Then
                    tb.Text = tb.Text.Substring(0, tnum) + gettext + tb.Text.Substring(tnum)
                    tb.SelectionStart = tnum + gettext.Length
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

End Class
