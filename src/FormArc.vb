''' <summary>
''' Solves a circular segment from two measures the user picks from radius, arc length, chord width,
''' segment height, central angle in degrees, apothem and circumference, then shows the results, a
''' text summary and a drawing. Each combo box reveals its input box and makes it tb, the box that
''' the on-screen keypad in Panel1 and the Edit menu items write into. Button6 runs calculate, which
''' parses and checks the two inputs and then fills the shared outp structure, either from closed
''' formulas or by calling a search function that fills it. fill then copies outp into the output
''' boxes, the label and drawarc. outp must be set before fill is called, and editing either input
''' clears the results on show.
''' </summary>
Public Class FormArc
    ''' <summary>
    ''' Target of the keypad, Undo, Cut, Copy and Paste. It is set when a combo box gets a measure
    ''' or an input box is clicked. It becomes Nothing when either combo box goes back to its
    ''' placeholder, even if the other box was the target; the handlers then throw on it and catch
    ''' the exception.
    ''' </summary>
    Public tb As TextBox
    ''' <summary>
    ''' Keypad pictures created in FormArc_Load. ButtonNr_MouseDown uses a picture's index here to
    ''' pick its action: 0–9 append that digit, 10 empties the box, 11 removes the last character,
    ''' 12 adds decsep and 13 adds a minus sign.
    ''' </summary>
    Dim b(14) As PictureBox

    Private Sub FormArc_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Focus has no effect while the box is hidden, which it is until ComboBox1 holds a
        ' measure.
        TextBoxInput1.Focus()
    End Sub

    Private Sub FormArc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Width = 510
        Me.Height = 380
        Me.Left = 0
        Me.Top = 68

        ButtonNr.Visible = False
        ' Each input box sits in the row of its combo box and stays hidden until a measure is
        ' chosen there.
        TextBoxInput1.Left = 130
        TextBoxInput1.Top = ComboBox1.Top
        TextBoxInput1.Width = 50
        TextBoxInput1.Visible = False
        TextBoxInput2.Left = 130
        TextBoxInput2.Top = ComboBox2.Top
        TextBoxInput2.Width = 50
        TextBoxInput2.Visible = False
        ' The item order is part of the logic. calculate maps SelectedIndex − 1 to a variable (0
        ' radius through 6 circumference), tests indexes 1 and 7 directly, and compares the two
        ' combo boxes' indexes to catch the same measure chosen twice, so both lists must keep
        ' this order. Index 0 is the placeholder that hides the box.
        ComboBox1.Items.Add("[ Select ]")
        ComboBox1.Items.Add("Radius")
        ComboBox1.Items.Add("Arc length")
        ComboBox1.Items.Add("Arc width")
        ComboBox1.Items.Add("Arc height")
        ComboBox1.Items.Add("Angle")
        ComboBox1.Items.Add("Apothem")
        ComboBox1.Items.Add("Circumference")
        ' Setting the index raises SelectedIndexChanged, which empties and hides TextBoxInput1 and
        ' sets tb to Nothing.
        ComboBox1.SelectedIndex = 0
        ComboBox2.Items.Add("[ Select ]")
        ComboBox2.Items.Add("Radius")
        ComboBox2.Items.Add("Arc length")
        ComboBox2.Items.Add("Arc width")
        ComboBox2.Items.Add("Arc height")
        ComboBox2.Items.Add("Angle")
        ComboBox2.Items.Add("Apothem")
        ComboBox2.Items.Add("Circumference")
        ComboBox2.SelectedIndex = 0

        TextBoxInput1.Focus()

        ' Keypad grid: each cell is 46 px and each picture 44 px, leaving a 2 px gap. Rows from
        ' the top are 7 8 9, then 4 5 6, then 1 2 3, then 0, decimal and minus, then backspace and
        ' clear. For example, b(5) lands at Left 6 + 46 = 52 and Top 6 + 46 = 52.
        Dim buttonWidth As Integer = 46
        Dim leftMargin As Integer = 6
        Dim topMargin As Integer = 6
        Panel1.Width = 149
        Panel1.Height = 240
        For n As Integer = 0 To 14
            b(n) = New PictureBox
            b(n).SizeMode = PictureBoxSizeMode.Normal
            b(n).BackColor = Color.Black

            Select Case n
                Case 0
                    b(n).Left = leftMargin
                    b(n).Top = topMargin + buttonWidth * 3
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    ' Each digit picture takes the image whose index equals the digit; the four
                    ' function keys use images 17, 18, 10 and 25 of the same list.
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 1
                    b(n).Left = leftMargin
                    b(n).Top = topMargin + buttonWidth * 2
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 2
                    b(n).Left = leftMargin + buttonWidth
                    b(n).Top = topMargin + buttonWidth * 2
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 3
                    b(n).Left = leftMargin + buttonWidth * 2
                    b(n).Top = topMargin + buttonWidth * 2
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 4
                    b(n).Left = leftMargin
                    b(n).Top = topMargin + buttonWidth * 1
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 5
                    b(n).Left = leftMargin + buttonWidth
                    b(n).Top = topMargin + buttonWidth * 1
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 6
                    b(n).Left = leftMargin + buttonWidth * 2
                    b(n).Top = topMargin + buttonWidth * 1
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 7
                    b(n).Left = leftMargin
                    b(n).Top = topMargin
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 8
                    b(n).Left = leftMargin + buttonWidth
                    b(n).Top = topMargin
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 9
                    b(n).Left = leftMargin + buttonWidth * 2
                    b(n).Top = topMargin
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(n)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 10
                    b(n).Left = leftMargin + buttonWidth
                    b(n).Top = topMargin + buttonWidth * 4
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(17)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 11
                    b(n).Left = leftMargin
                    b(n).Top = topMargin + buttonWidth * 4
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(18)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 12
                    b(n).Left = leftMargin + buttonWidth * 1
                    b(n).Top = topMargin + buttonWidth * 3
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(10)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                Case 13
                    b(n).Left = leftMargin + buttonWidth * 2
                    b(n).Top = topMargin + buttonWidth * 3
                    b(n).Width = buttonWidth - 2
                    b(n).Height = buttonWidth - 2
                    b(n).Image = frmCalculator.ImageList2.Images(25)
                    b(n).Visible = True
                    Panel1.Controls.Add(b(n))
                    ' A disabled control raises no mouse events, so the minus key is shown but
                    ' cannot be pressed.
                    b(n).Enabled = False
            End Select

            ' Every picture shares one handler, which finds the pressed one by its position in b.
            AddHandler b(n).MouseDown, AddressOf ButtonNr_MouseDown
        Next
        TextBoxInput1.Focus()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' Index 0 is the placeholder; any real measure shows the box and makes it the keypad
        ' target.
        If ComboBox1.SelectedIndex > 0 Then
            TextBoxInput1.Visible = True
            TextBoxInput1.Focus()
            tb = TextBoxInput1
        Else
            ' Going back to the placeholder empties the box, so calculate sees an empty string for
            ' it.
            TextBoxInput1.Text = ""
            TextBoxInput1.Visible = False
            tb = Nothing
        End If

    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        If ComboBox2.SelectedIndex > 0 Then
            TextBoxInput2.Visible = True
            TextBoxInput2.Focus()
            ' Whichever box was given a measure last becomes the target, whichever combo box it
            ' belongs to.
            tb = TextBoxInput2
        Else
            TextBoxInput2.Text = ""
            TextBoxInput2.Visible = False
            tb = Nothing
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Only Button6 starts a calculation; typing and keypad input do not.
        calculate()
    End Sub

    ''' <summary>
    ''' Draws the segment for a central angle in degrees on a 204 × 204 bitmap, with a circle of
    ''' radius 100 and a horizontal chord below the centre. With half angle h, the chord ends are at
    ''' centre.X ∓ 100·sin h and centre.Y + 100·cos h. For 90°, h = 45 and the offset is 70.7, so p1
    ''' = (32, 174) and p2 = (173, 174); the −1 trims one pixel from the right end.
    ''' </summary>
    Sub drawarc(ByVal angle As Single)
        ' A drawing error leaves no picture rather than the previous one.
        Try
            ' From here on, angle is the half angle; the arc sweep below doubles it back to the
            ' full angle.
            angle = angle / 2
            Dim width As Single
            Dim bm As New Bitmap(204, 204, Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(bm)
            g.Clear(SystemColors.Control)
            Dim blackpen As New Pen(Color.Black, 2)
            Dim graypen As New Pen(Color.Gray, 3)
            Dim redpen As New Pen(Color.Red, 2)

            Dim Rect As Rectangle = New Rectangle(2, 2, 200, 200)
            g.DrawEllipse(graypen, Rect)

            Dim center As New Point(103, 103)
            width = CSng(Math.Sin(angle / 180 * Math.PI) * 100)
            Dim p1 As New Point
            Dim p2 As New Point
            p1.X = CInt(center.X - width)
            ' Adding the cosine puts the chord below the centre for angles under 180, since screen
            ' Y grows downward.
            p1.Y = CInt(center.Y + Math.Cos(angle / 180 * Math.PI) * 100)
            p2.X = CInt(center.X + width - 1)
            p2.Y = p1.Y


            ' gp is the triangle centre–p1–p2, closed back to the centre, showing the two radii
            ' and the chord.
            Dim gp As New Drawing2D.GraphicsPath
            gp.AddLine(center, p1)
            gp.AddLine(p1, p2)
            gp.CloseFigure()


            Dim gp2 As New Drawing2D.GraphicsPath
            ' GDI+ measures arc angles clockwise from the positive X axis, so 90 points straight
            ' down. Starting at 90 − h and sweeping 2h centres the arc on the bottom of the circle
            ' between p1 and p2.
            gp2.AddArc(Rect, 90 - angle, angle * 2)
            gp2.AddLine(p1, p2)
            gp2.CloseFigure()

            ' The yellow fill goes first so that the black triangle, the red outline and the black
            ' line from the centre to the bottom of the circle (apothem plus height) are drawn
            ' over it.
            g.FillPath(Brushes.Yellow, gp2)
            g.DrawPath(blackpen, gp)
            g.DrawPath(redpen, gp2)
            g.DrawLine(Pens.Black, New Point(center.X, center.Y), New Point(center.X, 202))

            ' A small red circle marks the centre.
            g.DrawEllipse(redpen, New Rectangle(center.X - 8, center.Y - 8, 16, 16))

            bm.SetResolution(160, 160)
            PictureBoxArc.Image = bm

        Catch ex As Exception
            PictureBoxArc.Image = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads each input into one variable chosen by its measure, validates them, zeroes the output
    ''' boxes and handles radius or circumference alone through simple. It then tries branches keyed
    ''' on which variables are positive, in the order arc, radius, apothem, width, height, angle.
    ''' The first branch whose pair matches fills outp, directly or through a solver, and calls
    ''' fill; a pair that no branch matches ends with the zeros on show. Any exception reaching the
    ''' outer Try, such as CSng failing on text like "-" or ".", only beeps.
    ''' </summary>
    Sub calculate()
        Dim radius As Single = 0
        Dim arc As Single = 0
        Dim apothem As Single = 0
        Dim width As Single = 0
        Dim height As Single = 0
        Dim angle As Single = 0
        Dim area As Single = 0
        Dim cf As Single

        Try
            ' When either choice is radius or circumference the zero check is skipped, so one of
            ' them can be given with a zero in the other box to get circle-only results. Otherwise
            ' a zero in either box stops here, and an empty box makes CSng throw into the outer
            ' Catch.
            If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 7 Or _
                ComboBox2.SelectedIndex = 1 Or ComboBox2.SelectedIndex = 7 Then
                '
            ElseIf CSng(TextBoxInput1.Text) = 0 Or CSng(TextBoxInput2.Text) = 0 Then
                MessageBox.Show("You must enter two values*.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Blank text is refused here even for radius or circumference, so the circle-only case
            ' needs the other box to hold a zero, not nothing. The asterisks make this message
            ' differ from the one above.
            If TextBoxInput1.Text = "" Or TextBoxInput2.Text = "" Then
                MessageBox.Show("You must enter two values**.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf ComboBox1.SelectedIndex < 1 And CSng(TextBoxInput1.Text) > 0 Then
                MessageBox.Show("Please select first value item.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf ComboBox2.SelectedIndex < 1 And CSng(TextBoxInput2.Text) > 0 Then
                MessageBox.Show("Please select second value item.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Any text that parses to zero, such as "0.00", is rewritten as "0".
            If CSng(TextBoxInput1.Text) = 0 Then TextBoxInput1.Text = "0"
            If CSng(TextBoxInput2.Text) = 0 Then TextBoxInput2.Text = "0"

            Try
                ' Only positive values are stored. SelectedIndex − 1 picks the variable: "Arc
                ' width" is index 3, so case 2 applies and width receives the number.
                If CSng(TextBoxInput1.Text) > 0 Then
                    Select Case ComboBox1.SelectedIndex - 1
                        Case 0
                            radius = CSng(TextBoxInput1.Text)
                        Case 1
                            arc = CSng(TextBoxInput1.Text)
                        Case 2
                            width = CSng(TextBoxInput1.Text)
                        Case 3
                            height = CSng(TextBoxInput1.Text)
                        Case 4
                            angle = CSng(TextBoxInput1.Text)
                        Case 5
                            apothem = CSng(TextBoxInput1.Text)
                        Case 6
                            cf = CSng(TextBoxInput1.Text)
                    End Select
                End If
                ' The second box is read after the first, so the same measure in both would keep
                ' the second value; the check below refuses that unless one of them is zero.
                If CSng(TextBoxInput2.Text) > 0 Then
                    Select Case ComboBox2.SelectedIndex - 1
                        Case 0
                            radius = CSng(TextBoxInput2.Text)
                        Case 1
                            arc = CSng(TextBoxInput2.Text)
                        Case 2
                            width = CSng(TextBoxInput2.Text)
                        Case 3
                            height = CSng(TextBoxInput2.Text)
                        Case 4
                            angle = CSng(TextBoxInput2.Text)
                        Case 5
                            apothem = CSng(TextBoxInput2.Text)
                        Case 6
                            cf = CSng(TextBoxInput2.Text)
                    End Select
                End If
            Catch ex As Exception
                MessageBox.Show("Incorrect data entry.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Equal indexes mean the same measure twice. This is refused only when both values are
            ' positive; with a zero partner, the radius or circumference cases below take over.
            If ComboBox1.SelectedIndex = ComboBox2.SelectedIndex Then
                If CSng(TextBoxInput1.Text) > 0 And CSng(TextBoxInput2.Text) > 0 Then
                    MessageBox.Show("You must specify two separate elements.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            Dim fi As Single = 0
            Dim width1 As Single = 0
            Dim height1 As Single = 0
            ' Outputs are set to zero first, so a branch that exits without fill, or a fill
            ' refused for its angle, shows zeros rather than the previous results.
            TextBoxRadius.Text = CStr(0)
            TextBoxCircumference.Text = CStr(0)
            TextBoxArea.Text = CStr(0)
            TextBoxAngle.Text = CStr(0)
            TextBoxWidth.Text = CStr(0)
            TextBoxHeight.Text = CStr(0)
            TextBoxArc.Text = CStr(0)
            TextBoxApothem.Text = CStr(0)
            If radius < 0 Or cf < 0 Or width < 0 Or height < 0 Or apothem < 0 Or angle < 0 Or arc < 0 Then
                MessageBox.Show("Negative values are not allowed.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf angle > 180 Then
                ' Every acos-based formula below yields at most 180, and fill refuses larger
                ' angles, so an input angle above 180 is stopped here.
                MessageBox.Show("Input of Angle value must not exceed 180.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            ElseIf radius > 0 And (TextBoxInput1.Text = 0 Or TextBoxInput2.Text = 0) Then
                ' Text = 0 compares the string with a number by converting the string. A positive
                ' radius with a zero partner gives only the full-circle values, through simple.
                simple(radius, 0)
                Exit Sub
            ElseIf cf > 0 And (TextBoxInput1.Text = 0 Or TextBoxInput2.Text = 0) Then
                simple(0, cf)
                Exit Sub
            ElseIf cf > 0 And radius > 0 Then
                ' Radius and circumference together are accepted only when they agree within 0.01.
                ' Radius 1 with 6.28 passes (2π − 6.28 ≈ 0.0032); with 6.2 it is refused.
                If Math.Abs(radius * Math.PI * 2 - cf) > 0.01 Then
                    MessageBox.Show("Circumference and radius cannot be used as input together.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    simple(radius, 0)
                    Exit Sub
                End If
            ElseIf cf > 0 And radius = 0 Then
                ' The missing one of radius and circumference is derived, so a circumference
                ' paired with another measure is solved as a radius pair below. Circumference
                ' 31.416 gives radius 5.
                radius = CSng(cf / Math.PI / 2)
            ElseIf cf = 0 And radius > 0 Then
                cf = CSng(radius * Math.PI * 2)
            End If

            ' Arc length pairs. With a radius the result is closed form: radius 10 and arc 15.708
            ' give circumference 62.832, angle 90, width 2·10·sin 45° = 14.142, apothem 7.071,
            ' height 2.929 and area 78.54 − 50 = 28.54. The other partners need a search, since
            ' arc and that measure do not give the radius directly.
            If arc > 0 Then
                If radius > 0 Then
                    cf = CSng(radius * Math.PI * 2)
                    angle = arc / cf * 360
                    width = CSng(2 * (Math.Sin(angle / 2 / 180 * Math.PI) * radius))
                    apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
                    height = radius - apothem
                    ' Segment area is sector area minus the triangle of half chord times apothem;
                    ' every branch computes it this way.
                    area = CSng(radius * radius * Math.PI / 360 * angle - (width / 2) * apothem)
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    outp.Radius = radius
                    outp.Width = width
                    fill()
                    Exit Sub

                ElseIf width > 0 Then
                    ' A chord is always shorter than its arc, so width must be below arc.
                    If width >= arc Then
                        MessageBox.Show("Incompatible input(a).", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    End If
                    ' At 180° the arc is π/2 times the chord (π·r against 2r), the largest ratio
                    ' allowed. Width 10 admits arcs up to about 15.708, and the 0.9999 factor
                    ' leaves a little slack for rounding.
                    If arc * 0.9999 > width * (Math.PI / 2) Then
                        MessageBox.Show("Incompatible input(b).", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    ElseIf arc < width Then
                        MessageBox.Show("Incompatible input(c).", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    Else
                        ' The solver writes outp itself. False means its search did not converge,
                        ' and the outputs are cleared.
                        If arcwidth(arc, width) = True Then
                            fill()
                            Exit Sub
                        Else
                            MessageBox.Show("Error computing(d).  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Call clear()
                            Exit Sub
                        End If
                    End If
                ElseIf height > 0 Then
                    ' The segment height is shorter than its arc, so a height at or above the arc
                    ' length is refused.
                    If height >= arc Then
                        MessageBox.Show("Incompatible input(e).", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    ElseIf arc < height Then
                        MessageBox.Show("Incompatible input(f).", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    Else
                        If archeight(arc, height) = True Then
                            fill()
                            Exit Sub
                        Else
                            MessageBox.Show("Error computing(g).  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Call clear()
                            Exit Sub
                        End If
                    End If
                ElseIf apothem > 0 Then
                    If arcap(arc, apothem) = True Then
                        fill()
                        Exit Sub
                    Else
                        MessageBox.Show("Error computing(h).  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    End If
                ElseIf angle > 0 Then
                    If angle > 180 Then
                        MessageBox.Show("Input of Angle value must be less than 180.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    Else
                        ' arcangle is closed form; the circumference is arc / angle · 360.
                        If arcangle(arc, angle) = True Then
                            fill()
                            Exit Sub
                        Else
                            MessageBox.Show("Error computing(i).  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Call clear()
                            Exit Sub
                        End If
                    End If
                ElseIf cf > 0 Then
                    angle = arc / cf * 360
                    If arcangle(arc, angle) Then
                        fill()
                        Exit Sub
                    Else
                        MessageBox.Show("Error computing(j).  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    End If
                End If
            End If

            ' Radius pairs, all closed form. Radius 10 with angle 60 gives width 10, apothem
            ' 8.660, height 1.340, arc 10.472 and area 52.360 − 43.301 = 9.059.
            If radius > 0 Then
                If angle > 0 Then
                    width = CSng(2 * (Math.Sin(angle / 2 / 180 * Math.PI) * radius))
                    apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
                    height = radius - apothem
                    cf = CSng(radius * Math.PI * 2)
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    arc = cf * angle / 360
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    outp.Radius = radius
                    outp.Width = width
                    fill()
                    Exit Sub
                ElseIf width > 0 Then
                    ' The apothem comes from Pythagoras on the half chord: radius 10 and width 10
                    ' give apothem 8.660 and angle 2·acos(0.866) = 60. A width above twice the
                    ' radius takes the square root of a negative number, giving NaN, which fill
                    ' turns into its angle message.
                    apothem = CSng(Math.Sqrt((radius * radius) - ((width / 2) * (width / 2))))
                    height = radius - apothem
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    cf = CSng(radius * Math.PI * 2)
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf apothem > 0 Then
                    ' An apothem greater than the radius gives NaN from Sqrt and Acos, which fill
                    ' refuses.
                    height = radius - apothem
                    width = CSng(Math.Sqrt((radius * radius) - (apothem * apothem)) * 2)
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    cf = CSng(radius * Math.PI * 2)
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf height > 0 Then
                    ' A height above the radius makes the apothem negative and the angle over 180,
                    ' which fill refuses. Radius 10 with height 15 gives apothem −5 and angle
                    ' 2·acos(−0.5) = 240.
                    apothem = radius - height
                    width = CSng(Math.Sqrt((radius * radius) - (apothem * apothem)) * 2)
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    cf = CSng(radius * Math.PI * 2)
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf cf > 0 Then
                End If

            End If

            ' Apothem pairs. With height, the radius is their sum: apothem 8.660 and height 1.340
            ' give radius 10 and angle 60.
            If apothem > 0 Then
                If height > 0 Then
                    radius = apothem + height
                    width = CSng(Math.Sqrt((radius * radius) - (apothem * apothem)) * 2)
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    cf = CSng(radius * Math.PI * 2)
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub

                ElseIf width > 0 Then

                    ' The radius is the hypotenuse of apothem and half chord. Apothem 3 and width
                    ' 8 give radius 5, height 2 and angle 2·acos(0.6) ≈ 106.26.
                    radius = CSng(Math.Sqrt((apothem * apothem) + ((width / 2) * (width / 2))))
                    height = radius - apothem
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    cf = CSng(radius * Math.PI * 2)
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf angle > 0 Then
                    ' From the right triangle, radius = apothem / cos h and half chord = apothem ·
                    ' tan h. Apothem 5 and angle 90 give radius 7.071 and width 10.
                    radius = CSng(apothem / Math.Cos(angle / 2 / 180 * Math.PI))
                    width = CSng(Math.Tan(angle / 2 / 180 * Math.PI) * apothem * 2)
                    height = radius - apothem
                    cf = CSng(radius * Math.PI * 2)
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf cf > 0 Then
                    radius = CSng(cf / Math.PI / 2)
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    width = CSng(Math.Tan(angle / 2 / 180 * Math.PI) * apothem)
                    height = radius - apothem
                    arc = cf * angle / 360
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                End If
            End If

            ' From (w/2)² + (r − h)² = r², radius = ((w/2)² + h²) / 2h. Width 8 and height 2 give
            ' (16 + 4) / 4 = 5 and apothem 3. A height above half the width gives a negative
            ' apothem and an angle over 180, which fill refuses: width 8 with height 6 gives an
            ' angle of about 225.
            If width > 0 Then
                If height > 0 Then
                    radius = (width / 2 * (width / 2) + height * height) / (2 * height)
                    apothem = radius - height
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI * 2)
                    cf = CSng(radius * Math.PI * 2)
                    arc = (cf / 360) * angle
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf angle > 0 Then
                    ' Radius = half chord / sin h, so width 10 and angle 60 give radius 10.
                    radius = CSng(width / 2 / Math.Sin(angle / 2 / 180 * Math.PI))
                    apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
                    height = radius - apothem
                    cf = CSng(radius * Math.PI * 2)
                    arc = (cf / 360) * angle
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                ElseIf cf > 0 Then
                    radius = CSng(cf / Math.PI / 2)
                    apothem = CSng(Math.Sqrt((radius * radius) - ((width / 2) * (width / 2))))
                    height = radius - apothem
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI)
                    arc = cf * angle
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                End If
            End If

            ' Height with angle has no closed-form branch here; angleheight searches for the
            ' radius.
            If height > 0 Then
                If angle > 0 Then
                    If angleheight(angle, height) = True Then
                        fill()
                        Exit Sub
                    Else
                        MessageBox.Show("Error computing(k).  Please check input values.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Call clear()
                        Exit Sub
                    End If
                ElseIf cf > 0 Then
                    radius = CSng(cf / Math.PI / 2)
                    apothem = radius - height
                    width = CSng(Math.Sqrt((radius * radius) - (apothem * apothem)) * 2)
                    angle = CSng(Math.Acos(apothem / radius) * 180 / Math.PI)
                    arc = cf * angle
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                End If
            End If

            If angle > 0 Then
                If cf > 0 Then
                    radius = CSng(cf / Math.PI / 2)
                    width = CSng(2 * (Math.Sin(angle / 2 / 180 * Math.PI) * radius))
                    apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
                    height = radius - apothem
                    arc = cf / 360 * angle
                    area = CSng(radius * radius * Math.PI / 360 * angle - apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = cf
                    outp.Height = height
                    fill()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ' Any conversion or arithmetic exception that reaches here only beeps, leaving the
            ' zeroed outputs.
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Rounds each outp field to three decimals into its box and into the summary label, and
    ''' redraws the picture.
    ''' </summary>
    Sub fill()
        ' An angle outside 0–180, or not a number because the measures form no segment, shows only
        ' a message. The output boxes keep the zeros that calculate set.
        If outp.Angle > 180 Or outp.Angle < 0 Or Single.IsNaN(outp.Angle) Then
            MessageBox.Show("Incorrect data input.  Input results in an angle higher than 180 degrees.", "Data Input", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            TextBoxRadius.Text = CStr(Math.Round(outp.Radius, 3))
            TextBoxCircumference.Text = CStr(Math.Round(outp.Circumference, 3))
            TextBoxArea.Text = CStr(Math.Round(outp.Area, 3))
            TextBoxAngle.Text = CStr(Math.Round(outp.Angle, 3))
            TextBoxWidth.Text = CStr(Math.Round(outp.Width, 3))
            TextBoxHeight.Text = CStr(Math.Round(outp.Height, 3))
            TextBoxApothem.Text = CStr(Math.Round(outp.Apothem, 3))
            TextBoxArc.Text = CStr(Math.Round(outp.Arc, 3))
            ' The picture gets the angle parsed back from its rounded text, not from outp.Angle.
            ' CStr and CSng both use the current culture, so the text converts back.
            drawarc(CSng(TextBoxAngle.Text))
            Dim result As String
            Dim sep As String = vbCrLf
            ' The summary repeats the same rounded values, one per line.
            result = "Radius: " & CStr(Math.Round(outp.Radius, 3)) & sep
            result = result & "Circ: " & CStr(Math.Round(outp.Circumference, 3)) & sep
            result = result & "Area: " & CStr(Math.Round(outp.Area, 3)) & sep
            result = result & "Angle: " & CStr(Math.Round(outp.Angle, 3)) & sep
            result = result & "Width:  " & CStr(Math.Round(outp.Width, 3)) & sep
            result = result & "Height:  " & CStr(Math.Round(outp.Height, 3)) & sep
            result = result & "Apothem:  " & CStr(Math.Round(outp.Apothem, 3)) & sep
            result = result & "Arch:  " & CStr(Math.Round(outp.Arc, 3)) & sep
            LabelResult.Text = result
        End If
    End Sub

    ''' <summary>
    ''' Empties every output, the picture and the summary. The TextChanged handlers test for an
    ''' empty TextBoxRadius, so after this, further typing does not clear again.
    ''' </summary>
    Sub clear()
        TextBoxRadius.Text = ""
        TextBoxCircumference.Text = ""
        TextBoxArea.Text = ""
        TextBoxAngle.Text = ""
        TextBoxWidth.Text = ""
        TextBoxHeight.Text = ""
        TextBoxApothem.Text = ""
        TextBoxArc.Text = ""
        PictureBoxArc.Image = Nothing
        LabelResult.Text = ""
    End Sub

    ''' <summary>
    ''' outp is the only link between the computing code and fill. Every path here that calls fill
    ''' sets all eight fields first, so no value from an earlier calculation reaches the display.
    ''' </summary>
    Dim outp As Output
    Dim inp As Input

    Structure Input
        Dim Radius As Single
        Dim Circumference As Single
        Dim Area As Single
        Dim Angle As Single
        Dim Width As Single
        Dim Height As Single
        Dim Apothem As Single
        Dim Arc As Single
    End Structure

    ''' <summary>
    ''' Results of one calculation. Lengths are in the units of the input, and Angle is in degrees.
    ''' </summary>
    Structure Output
        Dim Radius As Single
        Dim Circumference As Single
        Dim Area As Single
        Dim Angle As Single
        Dim Width As Single
        Dim Height As Single
        Dim Apothem As Single
        Dim Arc As Single
    End Structure

    ''' <summary>
    ''' Finds the radius whose arc of the given length has a chord equal to width. For a trial
    ''' radius R the central angle θ is arc / (2πR) · 360, and angle holds 90 − θ/2, so R·cos(angle)
    ''' is the half chord R·sin(θ/2). A larger R shrinks θ and lengthens the chord toward arc. The
    ''' first loop doubles R until the chord passes the width, and the second bisects between the
    ''' last two radii. Arc 15.708 with width 14.142 settles at R 10 and angle 90.
    ''' </summary>
    Function arcwidth(ByVal arc As Single, ByVal width As Single) As Boolean
        Dim angle As Single
        Dim cf As Single
        Dim halfchord As Single = 0
        Dim rad As Single

        Dim value As Single = 0
        Dim sign As Single = 0
        Dim halfwidth As Single = width / 2
        ' The first doubling makes the first trial radius arc/4, a central angle of 720/π ≈ 229°.
        ' From there the half chord (arc/2)·sin x / x, with x = θ/2 in radians, only grows with R,
        ' toward arc/2.
        Dim radius As Single = arc / 8
        Dim q As Single = 0


        angle = arc / q * 360
        Dim previous As Single = radius
        For n As Integer = 1 To 100
            radius = radius * 2
            cf = CSng(radius * 2 * Math.PI)
            angle = arc / cf * 360
            angle = angle / 2
            angle = 90 - angle

            ' halfchord is radius·cos(90° − θ/2), half the chord for this trial radius, so value is
            ' half the target width minus half the trial chord.
            halfchord = CSng(Math.Cos(angle / 180 * Math.PI) * radius)
            value = halfwidth - halfchord

            ' Converges when the half widths agree within 0.0001. outp then gets all eight values,
            ' with the angle recovered as |2·angle − 180| = θ.
            If Math.Abs(value) < 0.0001 Then
                rad = radius
                outp.Circumference = CSng(rad * Math.PI * 2)
                Dim angle1 As Single = CSng(Math.Abs(angle * 2 - 180))
                outp.Angle = CSng(Math.Abs(angle * 2 - 180))
                outp.Width = width
                Dim apot As Single = CSng(Math.Sqrt((rad * rad) - (halfwidth * halfwidth)))
                If Math.Abs(apot) <= 0.00001 Then
                    apot = radius
                End If
                Dim height1 As Single = rad - apot
                outp.Height = height1
                outp.Radius = rad
                outp.Apothem = apot
                outp.Arc = arc
                outp.Area = CSng(radius * radius * Math.PI / 360 * angle1 - (halfwidth * apot))
                Return True
            End If
            ' A value below zero means the trial chord is now wider than the target, so the root
            ' lies between this radius and the one before.
            If value < 0 Then
                Exit For
            End If
            ' previous keeps the last radius whose chord was still too narrow. It is half the
            ' current radius, and halving it gives each bisection step.
            previous = radius
        Next

        For n As Integer = 1 To 300
            cf = CSng(radius * 2 * Math.PI)
            angle = arc / cf * 360
            angle = angle / 2
            angle = 90 - angle

            halfchord = CSng(Math.Cos(angle / 180 * Math.PI) * radius)

            value = halfwidth - halfchord

            If Math.Abs(value) < 0.0001 Then
                rad = radius
                outp.Circumference = CSng(rad * Math.PI * 2)
                Dim angle1 As Single = CSng(Math.Abs(angle * 2 - 180))
                outp.Angle = CSng(Math.Abs(angle * 2 - 180))
                outp.Width = width
                Dim apot As Single = CSng(Math.Sqrt((rad * rad) - (halfwidth * halfwidth)))
                If Math.Abs(apot) <= 0.00001 Then
                    apot = radius
                End If
                Dim height1 As Single = rad - apot
                outp.Height = height1
                outp.Radius = rad
                outp.Apothem = apot
                outp.Arc = arc
                outp.Area = CSng(radius * radius * Math.PI / 360 * angle1 - (halfwidth * apot))
                Return True
            End If

            ' Each pass halves the step, and a positive value (chord too narrow) calls for a
            ' larger radius. With a bracketing radius R, the step starts at R/4, so the first move
            ' lands at 0.75R, midway between R/2 and R.
            previous = previous / 2
            If value > 0 Then
                radius = radius + previous
            Else
                radius = radius - previous
            End If

        Next
        ' After 300 halvings without meeting the tolerance, the caller shows an error and clears
        ' the outputs.
        Return False ' error
    End Function

    ''' <summary>
    ''' Uses the same doubling-then-bisection search as arcwidth, matching the segment height
    ''' instead. For trial radius R the apothem is R·sin(90 − θ/2) = R·cos(θ/2), and value = R −
    ''' height − apothem is the trial height minus the target. The trial segment flattens as R
    ''' grows, so doubling stops once it is lower than the target. Arc 15.708 with height 2.929
    ''' converges to R 10.
    ''' </summary>
    Function archeight(ByVal arc As Single, ByVal height As Single) As Boolean

        ' height = chord height passed to function
        Dim angle As Single
        Dim cf As Single
        Dim apothem As Single = 0
        Dim rad As Single

        Dim value As Single = 0
        Dim sign As Single = 0
        Dim radius As Single = arc / 8
        Dim q As Single = 0

        angle = arc / q * 360
        Dim previous As Single = radius
        For n As Integer = 1 To 100
            radius = radius * 2
            cf = CSng(radius * 2 * Math.PI)
            angle = arc / cf * 360
            angle = angle / 2
            angle = 90 - angle

            apothem = CSng(Math.Sin(angle / 180 * Math.PI) * radius)
            ' Positive while the trial segment is still taller than the target, which calls for a
            ' larger radius.
            value = radius - height - apothem
            If Math.Abs(value) < 0.0001 Then
                rad = radius
                outp.Circumference = CSng(rad * Math.PI * 2)
                outp.Radius = rad
                Dim angle1 As Single = CSng(Math.Abs(angle * 2 - 180))
                outp.Angle = CSng(Math.Abs(angle * 2 - 180))
                outp.Height = height
                ' The width comes from Pythagoras with apothem R − height, doubled to the full
                ' chord. For R 10 and height 2.929 that is 2·√(100 − 50) = 14.142. apot then holds
                ' the full chord and apot1 the apothem.
                Dim apot As Single = CSng(Math.Sqrt((rad * rad) - ((rad - height) * (rad - height))))
                apot = apot * 2
                If Math.Abs(apot) <= 0.00001 Then
                    apot = radius
                End If
                outp.Width = apot
                Dim apot1 As Single = radius - height
                outp.Apothem = apot1
                outp.Arc = arc
                Dim len1 As Single = apot / 2
                ' len1 is the half chord, so len1·apot1 is the triangle subtracted from the
                ' sector.
                outp.Area = CSng(radius * radius * Math.PI / 360 * angle1 - (len1 * apot1))
                Return True
            End If
            If value < 0 Then
                Exit For
            End If
            previous = radius
        Next

        For n As Integer = 1 To 300
            cf = CSng(radius * 2 * Math.PI)
            angle = arc / cf * 360
            angle = angle / 2
            angle = 90 - angle

            apothem = CSng(Math.Sin(angle / 180 * Math.PI) * radius)
            value = radius - height - apothem
            If Math.Abs(value) < 0.0001 Then
                rad = radius
                outp.Circumference = CSng(rad * Math.PI * 2)
                outp.Radius = rad
                Dim angle1 As Single = CSng(Math.Abs(angle * 2 - 180))
                outp.Angle = CSng(Math.Abs(angle * 2 - 180))
                outp.Height = height
                Dim apot As Single = CSng(Math.Sqrt((rad * rad) - ((rad - height) * (rad - height))))
                apot = apot * 2
                If Math.Abs(apot) <= 0.00001 Then
                    apot = radius
                End If
                outp.Width = apot
                Dim apot1 As Single = radius - height
                outp.Apothem = apot1
                outp.Arc = arc
                Dim len1 As Single = apot / 2
                outp.Area = CSng(radius * radius * Math.PI / 360 * angle1 - (len1 * apot1))
                Return True
            End If
            previous = previous / 2
            If value > 0 Then
                radius = radius + previous
            Else
                radius = radius - previous
            End If
        Next
        Return False ' error
    End Function

    ''' <summary>
    ''' Uses the same doubling-then-bisection search as arcwidth, matching the given apothem. The
    ''' first radius tested is arc / π, where the arc is a semicircle; smaller radii wrap the arc
    ''' round the circle and can bracket a false root.
    ''' </summary>
    Public Function arcap(ByVal arc As Single, ByVal ap As Single) As Boolean
        Dim rad As Single
        Dim angl As Single
        Dim cf As Single
        Dim value As Single = 0
        Dim radius As Single = CSng(arc / Math.PI / 2)
        Dim ap1 As Single
        Dim ang As Single
        Dim wid As Single
        Dim hei As Single
        angl = arc / 0 * 360
        Dim previous As Single = radius

        For n As Integer = 1 To 100
            radius = radius * 2
            cf = CSng(radius * 2 * Math.PI)
            angl = arc / cf * 360
            angl = angl / 2
            angl = 90 - angl

            ' The trial apothem is R·cos(θ/2). From the semicircle radius, where it is zero, it
            ' rises with R, so value = ap − ap1 stays positive while the trial apothem is too
            ' small, and doubling stops once the trial exceeds ap. Arc 15.708 with apothem 7.071
            ' settles at R 10.
            ap1 = CSng(Math.Sin(angl / 180 * Math.PI) * radius)
            value = ap - ap1
            If Math.Abs(value) < 0.0001 Then
                rad = radius
                outp.Circumference = CSng(rad * Math.PI * 2)
                outp.Radius = rad
                ang = CSng(Math.Abs(angl * 2 - 180))
                outp.Angle = CSng(Math.Abs(angl * 2 - 180))
                ' The chord comes from Pythagoras on the radius and the given apothem; hei then
                ' holds the half chord for the triangle area.
                wid = CSng(Math.Sqrt((rad * rad) - (ap * ap)))
                wid = wid * 2
                If Math.Abs(wid) <= 0.00001 Then
                    wid = radius
                End If
                outp.Width = wid
                ' Height is radius minus apothem, and the given apothem is returned unchanged.
                outp.Height = rad - ap
                outp.Apothem = ap
                outp.Arc = arc
                hei = wid / 2
                outp.Area = CSng(radius * radius * Math.PI / 360 * ang - (hei * ap))
                Return True
            End If
            If value < 0 Then
                Exit For
            End If
            previous = radius
        Next

        For n As Integer = 1 To 300
            cf = CSng(radius * 2 * Math.PI)
            angl = arc / cf * 360
            angl = angl / 2
            angl = 90 - angl

            ap1 = CSng(Math.Sin(angl / 180 * Math.PI) * radius)
            value = ap - ap1
            If Math.Abs(value) < 0.0001 Then
                rad = radius
                outp.Circumference = CSng(rad * Math.PI * 2)
                outp.Radius = rad
                ang = CSng(Math.Abs(angl * 2 - 180))
                outp.Angle = CSng(Math.Abs(angl * 2 - 180))
                wid = CSng(Math.Sqrt((rad * rad) - (ap * ap)))
                wid = wid * 2
                If Math.Abs(wid) <= 0.00001 Then
                    wid = radius
                End If
                outp.Width = wid
                outp.Height = rad - ap
                outp.Apothem = ap
                outp.Arc = arc
                hei = wid / 2
                outp.Area = CSng(radius * radius * Math.PI / 360 * ang - (hei * ap))
                Return True
            End If
            previous = previous / 2
            If value > 0 Then
                radius = radius + previous
            Else
                radius = radius - previous
            End If
        Next
        Return False ' error
    End Function

    ''' <summary>
    ''' With the angle fixed, the trial height R·(1 − cos(θ/2)) grows in proportion to R. The first
    ''' loop doubles R until that height exceeds the target, keeping in increment the last radius
    ''' that fell short; the second bisects from 1.5 times that radius. Angle 60 with height 1.340
    ''' gives R = 1.340 / (1 − 0.866) = 10.
    ''' </summary>
    Function angleheight(ByVal angle As Single, ByVal height As Single) As Boolean
        ' height = chord height passed to function
        Dim apothem As Single = 0
        Dim value0 As Single = 0
        Dim value1 As Single = 0
        ' Starts small so that doubling brackets a small height too; the first trial radius is
        ' 0.002.
        Dim radius As Single = 0.001
        Dim increment As Single = 0.001
        For n As Integer = 1 To 100
            radius = radius * 2
            apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
            value0 = apothem + height
            ' value1 is the target height minus the trial height R − apothem; a positive value
            ' means the radius is still too small.
            value1 = value0 - radius

            If Math.Abs(value1) < 0.0001 Then
                ' rad1 is the gap between R and apothem + height. Replacing R by apothem + height
                ' makes the output height equal the input exactly. A gap above 0.1 returns False.
                Dim rad1 As Single = radius - apothem - height
                If Math.Abs(rad1) > 0.1 Then
                    Return False
                Else
                    radius = radius - rad1
                    apothem = radius - height

                    outp.Radius = radius
                    outp.Angle = angle
                    outp.Apothem = apothem
                    Dim wth As Single = CSng(Math.Sqrt((radius * radius) - (apothem * apothem)))
                    outp.Area = CSng(radius * radius * Math.PI / 360 * angle - wth * apothem)
                    Dim cir As Single = CSng(radius * Math.PI * 2)
                    outp.Circumference = cir
                    outp.Height = height
                    outp.Radius = radius
                    outp.Arc = (cir / 360) * angle
                    outp.Width = wth * 2
                    Return True
                End If
            End If
            If value1 < 0 Then
                Exit For
            End If
            ' increment keeps the last radius whose height fell short.
            increment = radius
        Next
        ' The root lies between increment and the doubled radius 2·increment, so the search starts
        ' at their midpoint with half the gap as its step.
        Dim inc As Single = increment / 2
        radius = increment + inc

        For n As Integer = 1 To 300
            apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
            value0 = apothem + height
            value1 = value0 - radius

            ' The step is halved and applied before the tolerance test, so on success the radius
            ' has already moved. rad1 below includes that move, and the correction to apothem +
            ' height undoes it, with apothem still taken from the unmoved radius.
            If value1 < 0 Then
                inc = inc / 2
                radius = radius - inc
            Else
                inc = inc / 2
                radius = radius + inc
            End If

            If Math.Abs(value1) < 0.0001 Then
                Dim rad1 As Single = radius - apothem - height

                If Math.Abs(rad1) > 0.1 Then
                    Return False
                Else
                    radius = radius - rad1
                    apothem = radius - height

                    outp.Radius = radius
                    outp.Angle = angle
                    outp.Apothem = apothem
                    ' wth is the half chord, so wth·apothem is the whole triangle, and Width
                    ' doubles wth.
                    Dim wth As Single = CSng(Math.Sqrt((radius * radius) - (apothem * apothem)))
                    outp.Area = CSng(radius * radius * Math.PI / 360 * angle - wth * apothem)
                    Dim cir As Single = CSng(radius * Math.PI * 2)
                    outp.Circumference = cir
                    outp.Height = height
                    outp.Radius = radius
                    outp.Arc = (cir / 360) * angle
                    outp.Width = wth * 2
                    Return True
                End If
            End If
        Next
        Return False ' error
    End Function
    ''' <summary>
    ''' Closed form: circumference = arc / angle · 360, and the radius follows from it. width first
    ''' holds the half chord, so the triangle is apothem·width and Width doubles it. Arc 15.708 with
    ''' angle 90 gives circumference 62.832, radius 10, width 14.142, apothem 7.071 and area 28.54.
    ''' </summary>
    Function arcangle(ByVal arc As Single, ByVal angle As Single) As Boolean
        Dim width As Single
        Dim height As Single
        Dim radius As Single
        Dim apothem As Single
        Dim area As Single

        Try
            Dim cf As Single = (arc / angle) * 360
            radius = CSng(cf / Math.PI / 2)
            width = CSng(Math.Sin(angle / 2 / 180 * Math.PI) * radius)
            apothem = CSng(Math.Cos(angle / 2 / 180 * Math.PI) * radius)
            height = radius - apothem
            area = CSng((radius * radius * Math.PI * angle / 360) - (apothem * width))
            outp.Angle = angle
            outp.Apothem = apothem
            outp.Arc = arc
            outp.Area = area
            outp.Circumference = cf
            outp.Height = height
            outp.Radius = radius
            outp.Width = width * 2
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Fills only the full-circle boxes, from a radius or, when rad is 0, from a circumference.
    ''' Each value is rounded to three decimals before use, so circumference 31.416 gives radius 5
    ''' and area 78.54. The segment boxes show "NA".
    ''' </summary>
    Sub simple(ByVal rad As Single, ByVal circ As Single)
        'simple loop for simple known relationships of radical objects.  These do not involve solves.
        If rad = 0 Then
            rad = CSng(Math.Round(circ / Math.PI / 2, 3))
        End If
        TextBoxRadius.Text = CStr(rad)

        If circ = 0 Then
            circ = CSng(Math.Round(rad * Math.PI * 2, 3))
        End If
        TextBoxCircumference.Text = CStr(circ)

        TextBoxArea.Text = CStr(Math.Round(rad * rad * Math.PI, 3))
        TextBoxAngle.Text = "NA"
        TextBoxApothem.Text = "NA"
        TextBoxArc.Text = "NA"
        TextBoxHeight.Text = "NA"
        TextBoxWidth.Text = "NA"

    End Sub
    Private Sub TextBoxUtility_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxUtility.KeyDown
        ' Enter moves focus to the next control by sending a Tab key.
        If e.KeyCode = Keys.Enter Then My.Computer.Keyboard.SendKeys("{TAB}")
    End Sub
    Private Sub ButtonNr_MouseDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNr.MouseDown

        Try
            Dim num As Integer = Array.IndexOf(b, sender)
            ' The border marks the pressed key, and DoEvents lets it repaint before the text
            ' changes; it is removed at the end. If tb is Nothing, the exception skips that
            ' removal, so the border stays and the handler beeps.
            b(num).BorderStyle = BorderStyle.FixedSingle

            Application.DoEvents()

            If num = 10 Then
                tb.Text = ""
            ElseIf num = 11 Then
                If tb.Text <> "" Then
                    tb.Text = tb.Text.Substring(0, tb.Text.Length - 1)
                End If
            ElseIf num = 12 Then
                ' The separator is added only when the text has none yet.
                If tb.Text.IndexOf(decsep) = -1 Then
                    tb.Text = tb.Text & decsep
                End If
            ElseIf num = 13 Then
                ' A minus sign is accepted only as the first character.
                If tb.Text = "" Then
                    tb.Text = "-"
                End If
            Else
                ' Any other index is a digit key and appends its own index.
                tb.Text = tb.Text & CStr(num)
            End If
            ' Moves the caret to the end and gives focus back to the box.
            tb.SelectionStart = tb.TextLength
            tb.Focus()
            b(num).BorderStyle = BorderStyle.None
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    Private Sub TextBoxInput1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxInput1.KeyDown
        If e.KeyCode = Keys.Enter Then
            My.Computer.Keyboard.SendKeys("{TAB}")
        ElseIf e.KeyCode = Keys.Delete Then
            ' Delete empties the whole box, not just one character.
            TextBoxInput1.Text = ""
        End If

    End Sub
    Private Sub TextBoxInput1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInput1.Click
        ' Clicking either input box makes it the target for the keypad and the menu.
        tb = CType(sender, TextBox)
    End Sub
    Private Sub TextBoxInput2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInput2.Click
        tb = CType(sender, TextBox)
    End Sub

    Private Sub TextBoxInput2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxInput2.KeyDown
        If e.KeyCode = Keys.Enter Then
            My.Computer.Keyboard.SendKeys("{TAB}")
        ElseIf e.KeyCode = Keys.Delete Then
            TextBoxInput2.Text = ""
        End If
    End Sub

    Private Sub TextBoxInput1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInput1.TextChanged
        ' Any change to an input clears the results on show, so they are not left beside inputs
        ' they were not computed from. A non-empty TextBoxRadius means results are on show.
        If TextBoxRadius.Text <> "" Then
            Call clear()
        End If
    End Sub


    Private Sub TextBoxInput2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInput2.TextChanged
        If TextBoxRadius.Text <> "" Then
            Call clear()
        End If
    End Sub

    Private Sub TextBoxInput1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxInput1.KeyPress
        Dim a As String = CStr(e.KeyChar)

        ' Only characters that IsNumeric accepts, the decsep character and Backspace (code 8) get
        ' through; every other key press is dropped.
        If Not IsNumeric(a) And a <> decsep And Asc(a) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxInput2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxInput2.KeyPress
        Dim a As String = CStr(e.KeyChar)

        If Not IsNumeric(a) And a <> decsep And Asc(a) <> 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub UndoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem2.Click
        Try
            ' Failures such as tb being Nothing are ignored without any message.
            If tb.CanUndo Then tb.Undo()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Setting tb.Text raises TextChanged, so a cut clears results on show just as typing does.
    ''' </summary>
    Private Sub CutToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        Try
            If tb.SelectedText <> "" Then ' Check to see if any text is selected in the Text Box.
                Dim selection As String = tb.SelectedText ' Store the selected text into a string variable.
                Clipboard.SetDataObject(selection, False) ' Insert the selection into the computer's clipboard.

                Dim start As Integer = tb.SelectionStart ' Find the start of the selection.
                Dim length As Integer = tb.SelectionLength ' Find the length of the selection.
                tb.Text = tb.Text.Substring(0, start) & tb.Text.Substring(start + length) ' With regards to the start and length of the selection, remove the selected text from the Text Box.
                tb.SelectionStart = start ' Fix the starting point of the selection.
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' With nothing selected, nothing is copied and the clipboard is left as it was.
    ''' </summary>
    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        Try
            If tb.SelectedText <> "" Then ' Check to see if any text is selected in the Text Box.
                Dim selection As String = tb.SelectedText ' Store the selected text into a string variable.
                Clipboard.SetDataObject(selection, False) ' Insert the selection into the computer's clipboard.
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Only numeric clipboard text is inserted, at the caret. A selection is not replaced, and the
    ''' KeyPress filter does not apply to text set this way.
    ''' </summary>
    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click
        Try
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then ' Check to see if the data in the clipboard is supported to paste into the Text Box.
                Dim clipboard_text As String = CStr(Clipboard.GetDataObject().GetData(DataFormats.Text)) ' Store the text from the clipboard into a string variable.
                Dim start As Integer = tb.SelectionStart ' Find the start of the text selection.
                If IsNumeric(clipboard_text) Then ' Check to see if the text from the clipboard is numeric.
                    tb.Text = tb.Text.Substring(0, start) & clipboard_text & tb.Text.Substring(start) ' Insert the clipboard's numeric text into the Text Box.
                    tb.SelectionStart = start + clipboard_text.Length ' Fix the starting point of the selection.
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
