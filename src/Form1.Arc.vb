' Solves a circular segment from two of seven measures (radius, arc length, chord width, height,
' central angle in degrees, apothem, circumference), each typed in a text box whose combo box
' names it. calculate checks the inputs, maps them into local variables, then tries a fixed
' sequence of cases; the first that matches computes the rest, inline or through arcwidth,
' archeight, arcap, arcangle or angleheight, and the results reach the screen through outp. fill
' checks the angle held in outp, writes rounded values to the output boxes and calls drawarc to
' paint the segment. Button6 starts each calculation.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works in order: input checks, mapping the two boxes into variables, range checks, then cases
    ''' keyed on which measures are positive, each ending with Exit Sub so only the first matching
    ''' case runs. A case that computes inline copies all eight results into outp and calls fill. A
    ''' failed check shows a message and leaves the boxes as they are at that point.
    ''' </summary>
    Sub calculate()

        ' Every measure starts at zero, and zero means not given: the case analysis below tests
        ' each one with > 0, so only the two entered measures, plus any derived in cases 1d and
        ' 1e, count as known.
        Dim radius As Single = 0
        Dim apothem As Single = 0
        Dim height As Single = 0
        Dim width As Single = 0
        Dim arc As Single = 0
        Dim angle As Single = 0
        Dim area As Single = 0
        Dim circumference As Single = 0


        Try

            ' Indexes 1 and 7 map to radius and circumference below. Either of those alone fixes
            ' the whole circle, so only when one of them is selected may one box be zero;
            ' otherwise both boxes must be nonzero.
            If ComboBox1.SelectedIndex = 1 Or ComboBox1.SelectedIndex = 7 Or ComboBox2.SelectedIndex = 1 Or ComboBox2.SelectedIndex = 7 Then

            Else
                If CSng(numtextboxinput1.Text) = 0 Or CSng(numtextboxinput2.Text) = 0 Then
                    MessageBox.Show("You must enter two values*.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            ' CSng throws on text it cannot convert, including an empty box, so bad text fails in
            ' these checks and goes to the outer Catch.
            If CSng(numtextboxinput1.Text) = 0 And CSng(numtextboxinput2.Text) = 0 Then
                MessageBox.Show("You must enter two values**.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Indexes below 1, including -1 when nothing is chosen, name no measure, so a positive
            ' value there cannot be placed.
            If ComboBox1.SelectedIndex < 1 And CSng(numtextboxinput1.Text) > 0 Then
                MessageBox.Show("Please select first value item.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            If ComboBox2.SelectedIndex < 1 And CSng(numtextboxinput2.Text) > 0 Then
                MessageBox.Show("Please select second value item.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' A zero written another way, such as "0.00", is rewritten as "0" in the box.
            If CSng(numtextboxinput1.Text) = 0 Then
                numtextboxinput1.Text = "0"
            End If
            If CSng(numtextboxinput2.Text) = 0 Then
                numtextboxinput2.Text = "0"
            End If

            Try

                ' Index to variable: 1 radius, 2 arc, 3 width, 4 height, 5 angle, 6 apothem, 7
                ' circumference. Only positive values are assigned; box 2 is mapped after box 1.
                If CSng(numtextboxinput1.Text) > 0 Then
                    Select Case ComboBox1.SelectedIndex
                        Case Is = 1
                            radius = CSng(numtextboxinput1.Text)
                        Case Is = 2
                            arc = CSng(numtextboxinput1.Text)
                        Case Is = 3
                            width = CSng(numtextboxinput1.Text)
                        Case Is = 4
                            height = CSng(numtextboxinput1.Text)
                        Case Is = 5
                            angle = CSng(numtextboxinput1.Text)
                        Case Is = 6
                            apothem = CSng(numtextboxinput1.Text)
                        Case Is = 7
                            circumference = CSng(numtextboxinput1.Text)
                    End Select
                End If
                If CSng(numtextboxinput2.Text) > 0 Then
                    Select Case ComboBox2.SelectedIndex
                        Case Is = 1
                            radius = CSng(numtextboxinput2.Text)
                        Case Is = 2
                            arc = CSng(numtextboxinput2.Text)
                        Case Is = 3
                            width = CSng(numtextboxinput2.Text)
                        Case Is = 4
                            height = CSng(numtextboxinput2.Text)
                        Case Is = 5
                            angle = CSng(numtextboxinput2.Text)
                        Case Is = 6
                            apothem = CSng(numtextboxinput2.Text)
                        Case Is = 7
                            circumference = CSng(numtextboxinput2.Text)
                    End Select
                End If
            Catch ex As Exception
                MessageBox.Show("Incorrect data entry.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' Both combos on the same item with two positive values would give one variable twice,
            ' and box 2's value would overwrite box 1's.
            If ComboBox1.SelectedIndex = ComboBox2.SelectedIndex Then
                If CSng(numtextboxinput1.Text) > 0 And CSng(numtextboxinput2.Text) > 0 Then
                    MessageBox.Show("You must specify two separate elements.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub

                End If

            End If

            ' clear the output texts
            TextBoxRadius.Text = 0
            ' Any refusal from here on leaves these zeros in the output boxes.
            TextBoxCircumference.Text = 0
            TextBoxArea.Text = 0
            TextBoxAngle.Text = 0
            TextBoxWidth.Text = 0
            TextBoxHeight.Text = 0
            TextBoxArc.Text = 0
            TextBoxApothem.Text = 0

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' two values is provided.  Check that they are legal all must be strictly positive

            If radius < 0 Or apothem < 0 Or height < 0 Or width < 0 Or arc < 0 Or circumference < 0 Or angle < 0 Then
                MessageBox.Show("Negative values are not allowed.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

            If angle > 180 Then
                ' Exactly 180, a semicircle, is accepted, so a given angle lies between 0 and 180.
                MessageBox.Show("Input of Angle value must not exceed 180.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 1a   radius is given. All else is zero
            If radius > 0 And (CDbl(numtextboxinput1.Text) = 0 Or CDbl(numtextboxinput2.Text) = 0) Then
                ' One box is zero, so the radius is the only measure; simple receives it with
                ' circumference 0.
                simple(radius, 0)
                Exit Sub
            End If

            ' case 1b   circumference is given. All else is zero
            If circumference > 0 And (CDbl(numtextboxinput1.Text) = 0 Or CDbl(numtextboxinput2.Text) = 0) Then
                ' Circumference is the only measure, handed over with radius 0.
                simple(0, circumference)
                Exit Sub
            End If

            ' case 1c   circumference and radius is given. All else is ZERO
            If circumference > 0 And radius > 0 Then
                ' Both given must agree within 0.01. Radius 1 with 6.283 passes (difference about
                ' 0.0002); with 6.3 it is refused (about 0.017).
                If Abs(radius * PI * 2 - circumference) > 0.01 Then
                    MessageBox.Show("Incompatible input*.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                Else
                    ' A consistent pair is passed on as radius alone.
                    simple(radius, 0)
                End If
                Exit Sub
            End If

            ' case 1d   circumference is given. radius is zero. apothem, width, height, arc, and angle are given
            If circumference > 0 And radius = 0 Then
                ' Circumference 31.4159 gives radius 5. From here on a circumference also supplies
                ' the radius, so the radius-based branches below handle it.
                radius = circumference / PI / 2

            End If

            ' case 1e   radius is given. circumference is zero. apothem, width, height, arc, and angle are given
            If circumference = 0 And radius > 0 Then
                ' Radius 5 gives circumference 31.416. After 1d and 1e, radius and circumference
                ' are both set or both zero.
                circumference = radius * PI * 2
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 1  Arc and one other are given   

            If arc > 0 Then
                ' Arc is tested before every other measure, so any pair containing arc is settled
                ' in this block; inside it the partner is tried as radius, width, height, apothem,
                ' angle, circumference. An arc paired with a circumference arrives here as arc
                ' with radius, through case 1d.
                If radius > 0 Then
                    '    'arc and radius are given
                    circumference = radius * PI * 2
                    ' Arc as a fraction of the full circle. Radius 10, arc 31.416: circumference
                    ' 62.832, angle 180. An arc beyond half the circle gives more than 180 and
                    ' fill refuses it.
                    angle = arc / circumference * 360   ' angle in degree

                    ' Continuing radius 10 and angle 180: width 2·sin(90°)·10 = 20, apothem
                    ' cos(90°)·10 ≈ 0, height 10, area 157.08.
                    width = 2 * (Sin(angle / 2 / 180 * PI) * radius)
                    apothem = Cos(angle / 2 / 180 * PI) * radius
                    height = radius - apothem
                    ' Segment area is the sector area r²π·angle/360 minus the triangle formed by
                    ' the chord and the centre, half the width times the apothem. Every inline
                    ' case below uses this same formula.
                    area = ((radius * radius * PI) / 360 * angle) - ((width / 2 * apothem))


                    ' fill reads only outp, so all eight values are stored before it is called.
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    outp.Radius = radius
                    outp.Width = width

                    fill()

                    Exit Sub
                End If
                If width > 0 Then
                    ' arc and width are given
                    ' compute height - the computed sagitta with which to solve radius
                    If width >= arc Then
                        ' A chord is always shorter than the arc over it, so a width as long as
                        ' the arc is impossible.
                        MessageBox.Show("Incompatible input*.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        ' align straight line segment of arc with width
                        If (arc * 0.9999) > (width * (PI / 2)) Then
                            ' The arc is longer than π/2 times the chord, the ratio of a
                            ' semicircle (arc πr over chord 2r), so the segment would pass 180
                            ' degrees. The 0.9999 factor lets an exact semicircle through despite
                            ' rounding.
                            MessageBox.Show("Incompatible input**.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        ElseIf arc < width Then
                            MessageBox.Show("Incompatible input***.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            ' After arcwidth reports success, fill displays outp; on failure the
                            ' output boxes keep their zeros.
                            If arcwidth(arc, width) Then
                                fill()
                            Else
                                MessageBox.Show("Error computing*.  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                            Exit Sub

                        End If
                    End If

                End If

                If height > 0 Then
                    ' arc and height are given
                    ' compute height(sagitta) - the computed sagitta with which to solve radius
                    If height >= arc Then
                        ' The height lies inside the segment, so it cannot reach the arc length.
                        MessageBox.Show("Incompatible input****.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else
                        If arc < height Then
                            MessageBox.Show("Incompatible input*****.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        Else
                            ' As with arcwidth, fill runs only after archeight reports success.
                            If archeight(arc, height) Then
                                fill()
                            Else
                                MessageBox.Show("Error computing**.  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End If
                            Exit Sub
                        End If
                    End If
                End If

                If apothem > 0 Then

                    ' arc and apothem are given
                    If arcap(arc, apothem) Then
                        ' Reached only when arcap reports success.
                        fill()
                    Else
                        MessageBox.Show("Error computing***.  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Sub
                End If
                If angle > 0 Then
                    ' arc , and angle are given but radius is zero and apothem, width, height are not known
                    ' arc/circumference*360=angle
                    ' bisect arc with height to get half,width, radius angle 

                    ' angle for arc must not exceed 180
                    If angle > 180 Then
                        ' Same limit as the earlier angle check, repeated for this branch.
                        MessageBox.Show("Input of Angle value must not exceed 180.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    Else


                        ' fill then shows whatever outp holds after arcangle reports success.
                        If arcangle(arc, angle) Then
                            fill()
                        Else
                            MessageBox.Show("Error computing****.  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                        Exit Sub

                    End If
                End If

                If circumference > 0 Then
                    ' arc and circumference are given but radius is zero and apothem, width, height are not known and angle is not known
                    ' arc/circumference*360=angle
                    ' bisect arc with height to get half,width, radius angle 

                    angle = arc / circumference * 360
                    ' The angle is the arc's share of the full circle, as in the arc and radius
                    ' case.
                    If arcangle(arc, angle) Then
                        fill()
                    Else
                        MessageBox.Show("Error computing*****.  Please check input values", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Sub
                End If

            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 2  radius and one other are given  all others are zero

            If radius > 0 Then

                ' Radius with angle: the half-angle gives both legs of the right triangle centre,
                ' chord midpoint, chord end. Radius 10, angle 60: width 10, apothem 8.660, height
                ' 1.340, arc 10.472, area 52.360 − 43.301 = 9.059.
                If angle > 0 Then
                    width = 2 * (Sin(angle / 2 / 180 * PI) * radius)
                    apothem = Cos(angle / 2 / 180 * PI) * radius
                    height = radius - apothem

                    circumference = radius * PI * 2
                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)
                    arc = circumference * angle / 360

                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    outp.Radius = radius
                    outp.Width = width

                    fill()

                    Exit Sub

                End If

                If width > 0 Then
                    ' radius and width are given. Compute apothem(sagitta), then angle, then arc and area 
                    ' sag=apothem
                    apothem = Sqrt(radius * radius - width / 2 * (width / 2))
                    ' The apothem is the other leg of the triangle whose hypotenuse is the radius
                    ' and whose leg is half the width. Radius 10, width 16: apothem 6, height 4,
                    ' angle 2·acos(0.6) = 106.26. A width over 2r makes Sqrt return NaN, and fill
                    ' then refuses the result.
                    height = radius - apothem
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2

                    circumference = radius * PI * 2
                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub
                End If
                If apothem > 0 Then
                    ' radius and apothem are given. all else is zero
                    ' compute height, width, angle and arc 

                    height = radius - apothem
                    ' Radius 10, apothem 6 gives width 16 and angle 106.26. An apothem greater
                    ' than the radius gives NaN from Sqrt and Acos.
                    width = Sqrt((radius * radius - apothem * apothem)) * 2
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2

                    circumference = radius * PI * 2
                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub
                End If

                If height > 0 Then
                    ' radius and height are given. all else is zero
                    ' compute width, angle and arc 
                    apothem = radius - height
                    ' A height above the radius makes the apothem negative and the angle exceed
                    ' 180: radius 10, height 15 gives apothem −5 and angle 2·acos(−0.5) = 240,
                    ' which fill refuses.
                    width = Sqrt((radius * radius - apothem * apothem)) * 2
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2

                    circumference = radius * PI * 2
                    arc = circumference * angle / 360
                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub

                End If


                If circumference > 0 Then
                    'radius and circumference are given. all else is zero

                End If

            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 3  apothem and one other are given  all others are zero

            If apothem > 0 Then
                If height > 0 Then
                    ' apothem and height( sagitta) provided, all else is zero
                    radius = apothem + height
                    width = Sqrt(radius * radius - apothem * apothem) * 2
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2
                    circumference = radius * PI * 2
                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub
                End If

                If width > 0 Then
                    ' Pythagoras on apothem and half width: apothem 6, width 16 gives radius 10. A
                    ' positive apothem keeps the angle below 180.
                    radius = Sqrt(apothem * apothem + (width / 2) * (width / 2))
                    height = radius - apothem
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2

                    circumference = radius * PI * 2
                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub
                End If
                ' if angle is available arc can be computed, angle can be computed first from  then apothem and angle to get width. 
                If angle > 0 Then
                    ' Apothem 5, angle 120: cos(60°) = 0.5 gives radius 10, and width 2·5·tan(60°)
                    ' = 17.32. As the angle nears 180 the cosine nears zero and the radius grows
                    ' very large.
                    radius = apothem / Cos(angle / 2 / 180 * PI)
                    width = Tan(angle / 2 / 180 * PI) * apothem * 2
                    height = radius - apothem
                    circumference = radius * PI * 2
                    arc = circumference * angle / 360
                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub
                End If

                If circumference > 0 Then
                    radius = circumference / PI / 2

                    angle = Math.Acos(apothem / radius) * 180 / PI * 2

                    width = Tan(angle / 2 / 180 * PI) * apothem * 2
                    height = radius - apothem

                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height

                    fill()

                    Exit Sub
                End If

            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 4  width and one other are given  all others are zero

            If width > 0 Then
                If height > 0 Then
                    ' width and height provided, all else is zero
                    radius = (width / 2 * (width / 2) + height * height) / (2 * height)
                    ' Intersecting chords give r = ((w/2)² + h²)/(2h): width 16, height 4 gives
                    ' (64 + 16)/8 = 10. A height above half the width makes the apothem negative:
                    ' width 16, height 12 gives radius 8.667, apothem −3.333, and an angle over
                    ' 180 that fill refuses.
                    apothem = radius - height
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2


                    circumference = radius * PI * 2
                    arc = (circumference) / 360 * angle

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)
                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height
                    fill()
                    Exit Sub
                End If

                If angle > 0 Then
                    ' Half the width over the sine of the half-angle: width 10, angle 60 gives
                    ' radius 10 and apothem 8.660.
                    radius = width / 2 / Math.Sin(angle / 2 / 180 * PI)

                    apothem = Cos(angle / 2 / 180 * PI) * radius

                    height = radius - apothem

                    circumference = radius * PI * 2
                    arc = (circumference) / 360 * angle

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height

                    fill()


                    Exit Sub
                End If

                If circumference > 0 Then
                    radius = circumference / PI / 2
                    apothem = Sqrt(radius * radius - width / 2 * (width / 2))
                    height = radius - apothem

                    angle = Math.Acos(apothem / radius) * 180 / PI * 2

                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height

                    fill()
                    Exit Sub
                End If
            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 5  height and one other are given  all others are zero
            If height > 0 Then

                If angle > 0 Then
                    ' Reached only when no radius or apothem is known; fill follows only after
                    ' angleheight reports success.
                    If angleheight(angle, height) Then

                        fill()
                    Else
                        MessageBox.Show("Error computing*******.  Please check input values.", "Input Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                    Exit Sub

                End If

                If circumference > 0 Then
                    ' compute radius
                    radius = circumference / PI / 2
                    apothem = radius - height
                    width = Sqrt(radius * radius - apothem * apothem) * 2
                    angle = Math.Acos(apothem / radius) * 180 / PI * 2
                    arc = circumference * angle / 360

                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)

                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height

                    fill()
                    Exit Sub
                End If

            End If

            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' case 6  angle and one other are given  all others are zero

            If angle > 0 Then
                If circumference > 0 Then
                    ' compute radius and arc
                    radius = circumference / PI / 2

                    width = 2 * (Sin(angle / 2 / 180 * PI) * radius)
                    apothem = Cos(angle / 2 / 180 * PI) * radius
                    height = radius - apothem

                    arc = circumference / (360) * angle
                    area = ((radius * radius * PI) / 360 * angle) - (apothem * width / 2)


                    outp.Radius = radius
                    outp.Width = width
                    outp.Angle = angle
                    outp.Apothem = apothem
                    outp.Arc = arc
                    outp.Area = area
                    outp.Circumference = circumference
                    outp.Height = height

                    fill()


                    Exit Sub

                End If
            End If

        Catch ex As Exception
            ' Any exception not caught above, such as unconvertible text in the first checks, ends
            ' here with a beep and no message.
            Beep()

        End Try

    End Sub

    ''' <summary>
    ''' Rounds each outp value to three decimals for display, so 9.0586 shows as 9.059, and draws
    ''' the picture from the rounded angle text.
    ''' </summary>
    Sub fill()
        ' Exits before writing anything, so the text boxes keep the zeros calculate wrote and the
        ' picture keeps its previous image. An angle that is not a number, from measures that
        ' form no segment such as a chord longer than the diameter, is refused too.
        If outp.Angle > 180 Or outp.Angle < 0 Or Single.IsNaN(outp.Angle) Then
            MessageBox.Show("Incorrect data input.  Input results in an angle higher than 180 degrees.", "Data Input", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        TextBoxRadius.Text = Math.Round(outp.Radius, 3)
        TextBoxCircumference.Text = Math.Round(outp.Circumference, 3)
        TextBoxArea.Text = Math.Round(outp.Area, 3)
        TextBoxAngle.Text = Math.Round(outp.Angle, 3)
        TextBoxWidth.Text = Math.Round(outp.Width, 3)
        TextBoxHeight.Text = Math.Round(outp.Height, 3)
        TextBoxApothem.Text = Math.Round(outp.Apothem, 3)
        TextBoxArc.Text = Math.Round(outp.Arc, 3)

        ' The angle text is converted back to Single for drawarc's parameter, so the picture uses
        ' the rounded angle.
        drawarc(TextBoxAngle.Text)

    End Sub


    ''' <summary>
    ''' Blanks the output boxes and removes the picture, where calculate writes zeros and leaves the
    ''' old image.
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

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        calculate()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Focus follows the choice so the value can be typed straight away.
        numtextboxinput1.Focus()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        numtextboxinput2.Focus()
    End Sub

    ''' <summary>
    ''' Paints a 100-pixel-radius circle with the segment at its bottom: the chord is symmetric
    ''' about the vertical through the centre, the triangle from the centre to the chord ends is
    ''' outlined in black, and the segment is filled yellow and outlined in red.
    ''' </summary>
    Sub drawarc(ByVal angle As Single)
        Dim h As Single
        Dim bm As Bitmap
        Dim g As Graphics
        Dim gp As Drawing2D.GraphicsPath
        Dim gp2 As Drawing2D.GraphicsPath
        Dim p1 As Point
        Dim p2 As Point
        Dim p3 As Point
        Dim redpen As Pen
        Dim graypen As Pen
        Dim blackpen As Pen
        Dim r As Rectangle



        Try
            ' From here angle holds the half-angle, measured from straight down.
            angle = angle / 2
            bm = New Bitmap(204, 204, Imaging.PixelFormat.Format24bppRgb)
            g = Graphics.FromImage(bm)
            ' The background matches the form's control colour.
            g.Clear(SystemColors.Control)

            blackpen = New Pen(Color.Black, 2)
            graypen = New Pen(Color.Gray, 3)
            redpen = New Pen(Color.Red, 2)


            r = New Rectangle(2, 2, 200, 200)
            g.DrawEllipse(graypen, r)

            p1 = New Point(103, 103)
            ' h is half the chord in pixels. Angle 60: half-angle 30, h = 50, the chord ends at x
            ' 53 and 152 and y 103 + 86.6, rounded to whole pixels when stored in the Points.
            h = Sin(angle / 180 * PI) * 100
            p2.X = p1.X - h
            p2.Y = p1.Y + (Cos(angle / 180 * PI) * 100)
            p3.X = p1.X + h - 1
            p3.Y = p2.Y

            gp = New Drawing2D.GraphicsPath
            gp.AddLine(p1, p2)
            gp.AddLine(p2, p3)
            gp.CloseFigure()

            gp2 = New Drawing2D.GraphicsPath
            ' GDI+ measures angles clockwise from the positive x axis, so 90 points down; starting
            ' at 90 minus the half-angle and sweeping the full angle centres the arc at the
            ' bottom. Angle 180 gives the whole lower half.
            gp2.AddArc(r, 90 - angle, angle * 2)
            gp2.AddLine(p2, p3)
            gp2.CloseFigure()

            g.FillPath(Brushes.Yellow, gp2)
            g.DrawPath(blackpen, gp)

            g.DrawPath(redpen, gp2)
            ' Black line from the centre to the bottom of the circle, crossing the chord.
            g.DrawLine(Pens.Black, New Point(p1.X, p1.Y), New Point(p1.X, 202))
            g.DrawEllipse(redpen, New Rectangle(p1.X - 8, p1.Y - 8, 16, 16))

            ' Changes only the stored dots per inch; the bitmap stays 204 by 204 pixels.
            bm.SetResolution(160, 160)
            PictureBoxArc.Image = bm

        Catch ex As Exception
            ' No picture rather than one of the previous segment.
            PictureBoxArc.Image = Nothing
        End Try

    End Sub
End Class
