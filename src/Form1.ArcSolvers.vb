' Part of Form1 that mixes small UI handlers with solvers for a circular segment, the region
' between an arc and its chord. Each solver takes two known measures and, on success, writes
' radius, circumference, central angle, width, height, apothem, arc and area into the shared outp
' fields and returns True. On failure it returns False and leaves outp unwritten. The arc solvers
' and angleheight double a trial radius until an error term changes sign, then bisect for up to
' 300 steps to an absolute tolerance of 0.0001. arcangle uses closed formulas, and simple fills
' the full-circle text boxes itself. The option handlers mostly blank a result box so a stale
' answer is not shown beside changed inputs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Termsoptions4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        TheLabelPeriods.Text = "Periods: Days"
        ' ComboBoxYearDays1 is enabled only while the compounding combo is on index 3, the fourth
        ' entry; any other index, including -1 for no selection, disables it.
        If ComboBoxCompounding1.SelectedIndex = 3 Then ComboBoxYearDays1.Enabled = True Else ComboBoxYearDays1.Enabled = False
        ButtonDayCalculator.Enabled = True
        ' periods_str is set together with the label so both name the same unit, and the old
        ' result is blanked because it was worked out under the previous unit.
        periods_str = "Days"
        TextBoxResult.Text = ""

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim lnkS As String
        ' This handler only points the user to the Help menu and computes nothing.
        lnkS = "Please see Help (Help menu) for a detailed matrix of data input requirements for the various discount calculations. "
        Dim caption As String = "Help"
        Dim Button As MessageBoxButtons
        Dim Icon As MessageBoxIcon
        Button = MessageBoxButtons.OK
        Icon = MessageBoxIcon.Information
        MessageBox.Show(lnkS, caption, Button, Icon)
    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim myProcess As New System.Diagnostics.Process
            ' The PDF is looked up in the folder the executable started from.
            myProcess.StartInfo.FileName = Application.StartupPath & "\Help_Mathwiz.pdf"
            myProcess.Start()
            ' Close frees this Process object's resources; it does not end the program that was
            ' started.
            myProcess.Close()
        Catch ex As Exception
            Dim caption As String = "Help"
            Dim Button As MessageBoxButtons
            Dim Icon As MessageBoxIcon
            Icon = MessageBoxIcon.Information
            ' Any failure to start, such as a missing file, is shown with the exception's own
            ' message. Button is never assigned, so it keeps the enum's default 0, which is
            ' MessageBoxButtons.OK.
            MessageBox.Show(ex.Message, caption, Button, Icon)
        End Try
    End Sub

    Private Sub DueOption1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult.Text = ""
    End Sub

    Private Sub DaysOption0_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult.Text = ""
    End Sub

    Private Sub DaysOption1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult.Text = ""
    End Sub

    Private Sub DaysOption2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult.Text = ""
    End Sub

    Private Sub DueOption2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult.Text = ""
    End Sub

    Private Sub Termsoptions11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' From here the handlers blank TextBoxResult2 instead of TextBoxResult.
        TextBoxResult2.Text = ""
    End Sub

    Private Sub Termsoptions12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult2.Text = ""
    End Sub

    Private Sub Termsoptions13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult2.Text = ""
    End Sub

    Private Sub DaysOption10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult2.Text = ""
    End Sub

    Private Sub DaysOption11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult2.Text = ""
    End Sub

    Private Sub DaysOption12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        TextBoxResult2.Text = ""
    End Sub

    Private Sub TextBoxUtility_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxUtility.TextChanged
        ' clear() is called only when TextBoxRadius is not empty; with an empty radius box, typing
        ' here changes nothing else.
        If TextBoxRadius.Text <> "" Then clear()
    End Sub

    Private Sub TextBoxUtility_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxUtility.Click
        ' CType throws InvalidCastException if this handler is attached to a control that is not a
        ' TextBox.
        tb = CType(sender, TextBox)
    End Sub

    'arcwidth()
    Public Function arcwidth(ByVal arc As Single, ByVal width As Single) As Boolean
        ' Finds the radius at which an arc of length arc spans a chord of length width. For a
        ' trial radius d the central angle is arc/(2πd)·360 degrees and the half chord is
        ' d·sin(half angle), written here as cos(90° − half angle). The half chord grows toward
        ' arc/2 as d grows, so the first loop doubles d until the half chord passes width/2, and
        ' the second bisects.
        Dim rad_res As Single = 0.0!
        Dim up_guess_circ As Single
        Dim d As Single
        Dim up_guess_rad As Single = 0.0!
        Dim arc_o_circ_deg As Single
        Dim w_o_2 As Single = 0.0!
        Dim error_rad As Single = 0.0!
        Dim step_d As Single
        Dim i As Integer
        w_o_2 = width / 2
        ' Starting at arc/8 makes the first radius tried arc/4, after the first doubling.
        d = arc / 8
        up_guess_circ = 0
        arc_o_circ_deg = arc / up_guess_circ * 360
        step_d = d
        ' Example: arc 10, width 6.366 (a semicircle). d = 2.5 gives half angle 2 rad, half chord
        ' 2.273 and error +0.91, so step_d = 2.5. d = 5 gives half angle 1 rad, half chord 4.207
        ' and error −1.02, so the loop exits with the root between 2.5 and 5.
        For i = 1 To 100
            d = d * 2
            up_guess_circ = d * 2 * Math.PI
            arc_o_circ_deg = arc / up_guess_circ * 360
            ' arc_o_circ_deg ends as 90° minus half the central angle, so its cosine is the sine
            ' of the half angle, and 2·arc_o_circ_deg − 180 is minus the full central angle.
            arc_o_circ_deg = arc_o_circ_deg / 2
            arc_o_circ_deg = 90 - arc_o_circ_deg
            rad_res = Math.Cos(arc_o_circ_deg / 180 * Math.PI) * d
            error_rad = w_o_2 - rad_res
            ' The tolerance is absolute, in the same units as width.
            If Math.Abs(error_rad) < 0.0001 Then
                up_guess_rad = d
                outp.Circumference = up_guess_rad * Math.PI * 2
                ' angle_d is the full central angle in degrees, found by undoing the 90° shift.
                Dim angle_d As Single = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Angle = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Width = width
                ' x is the apothem, the distance from centre to chord, by Pythagoras on radius and
                ' half chord.
                Dim x As Single = Math.Sqrt(up_guess_rad * up_guess_rad - w_o_2 * w_o_2)
                If Math.Abs(x) <= 0.00001 Then x = d
                ' Past a semicircle the centre lies inside the segment, so the apothem counts
                ' negative, as in archeight.
                If angle_d > 180 Then x = -x
                Dim y As Single = up_guess_rad - x
                outp.Height = y
                outp.Radius = up_guess_rad
                outp.Apothem = x
                outp.Arc = arc
                ' Segment area is the sector r²π·angle/360 minus the triangle of half chord ×
                ' apothem; with a negative apothem the triangle is added.
                outp.Area = d * d * Math.PI / 360 * angle_d - w_o_2 * x
                Return True
            End If
            ' A negative error means this trial chord is already wider than width, so d overshoots
            ' while step_d still holds the last radius that fell short.
            If error_rad < 0 Then Exit For
            step_d = d
        Next
        ' The first pass evaluates the overshooting d (twice step_d), halves step_d and steps
        ' back, so the example next tries 3.75 and then keeps halving toward the sign of the
        ' error.
        For i = 1 To 300
            up_guess_circ = d * 2 * Math.PI
            arc_o_circ_deg = arc / up_guess_circ * 360
            arc_o_circ_deg = arc_o_circ_deg / 2
            arc_o_circ_deg = 90 - arc_o_circ_deg
            rad_res = Math.Cos(arc_o_circ_deg / 180 * Math.PI) * d
            error_rad = w_o_2 - rad_res

            If Math.Abs(error_rad) < 0.0001 Then
                up_guess_rad = d
                outp.Circumference = up_guess_rad * Math.PI * 2
                Dim angle_d As Single = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Angle = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Width = width
                Dim x As Single = Math.Sqrt(up_guess_rad * up_guess_rad - w_o_2 * w_o_2)
                If Math.Abs(x) <= 0.00001 Then
                    x = d
                End If
                If angle_d > 180 Then x = -x
                Dim y As Single = up_guess_rad - x
                outp.Height = y
                outp.Radius = up_guess_rad
                outp.Apothem = x
                outp.Arc = arc
                outp.Area = d * d * Math.PI / 360 * angle_d - w_o_2 * x
                Return True
            End If
            step_d = step_d / 2
            ' A positive error means the chord is still too short, so the radius must grow.
            If error_rad > 0 Then
                d = d + step_d
            Else
                d = d - step_d
            End If
        Next
        ' Reached only after 300 bisection steps with no match.
        Return False
    End Function

    'archeight()
    'w = 2 * sqr(r^2 - ((r - a)^2) = 2 * sqr(2ra  - a^2)
    '  note a < r
    'arc = r * theta
    'r = (1/2)[(w^2/h) + h]

    Public Function archeight(ByVal arc As Single, ByVal height As Single) As Boolean
        ' Finds the radius at which an arc of length arc rises height above its chord, using the
        ' same doubling-then-bisection search as arcwidth. rad_res is d·cos(half angle), the trial
        ' apothem, so d − rad_res is the trial height and error_rad is trial height minus the
        ' wanted height. From d = arc/4 upward the trial height falls as d grows, so a negative
        ' error means d is too large.
        Dim rad_res As Single = 0.0!
        Dim up_guess_circ As Single
        Dim d As Single
        Dim up_guess_rad As Single = 0.0!
        Dim arc_o_circ_deg As Single
        Dim error_rad As Single = 0.0!
        Dim step_d As Single
        Dim i As Integer
        Dim up_guess_circ_deg As Single

        d = arc / 8
        up_guess_circ = 0
        arc_o_circ_deg = arc / up_guess_circ * 360
        step_d = d

        ' Example: arc 10, height 3.183 (a semicircle). d = 2.5 gives apothem −1.040 and error
        ' +0.357; d = 5 gives apothem 2.702 and error −0.885, so bisection runs between 2.5 and 5.
        For i = 1 To 100
            d = d * 2
            up_guess_circ = d * 2 * Math.PI
            arc_o_circ_deg = arc / up_guess_circ * 360
            arc_o_circ_deg = arc_o_circ_deg / 2
            arc_o_circ_deg = 90 - arc_o_circ_deg
            rad_res = Math.Sin(arc_o_circ_deg / 180 * Math.PI) * d
            error_rad = d - height - rad_res
            If Math.Abs(error_rad) < 0.0001 Then
                up_guess_rad = d
                outp.Circumference = up_guess_rad * Math.PI * 2
                outp.Radius = up_guess_rad
                up_guess_circ_deg = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Angle = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Height = height
                ' Half chord = √(r² − (r − height)²), doubled on the next line to give the width.
                Dim y As Single = Math.Sqrt(up_guess_rad * up_guess_rad - (up_guess_rad - height) * (up_guess_rad - height))
                y = y * 2
                If Math.Abs(y) <= 0.00001 Then
                    y = d
                End If
                outp.Width = y
                ' The apothem is radius minus height, so it is negative when height exceeds the
                ' radius, and the area line then adds the triangle instead of subtracting it.
                Dim x As Single = d - height
                outp.Apothem = x
                outp.Arc = arc
                Dim z As Single = y / 2
                outp.Area = d * d * Math.PI / 360 * up_guess_circ_deg - z * x
                Return True
            End If
            If error_rad < 0 Then Exit For
            step_d = d
        Next
        For i = 1 To 300
            up_guess_circ = d * 2 * Math.PI
            arc_o_circ_deg = arc / up_guess_circ * 360
            arc_o_circ_deg = arc_o_circ_deg / 2
            arc_o_circ_deg = 90 - arc_o_circ_deg
            rad_res = Math.Sin(arc_o_circ_deg / 180 * Math.PI) * d
            error_rad = d - height - rad_res
            If Math.Abs(error_rad) < 0.0001 Then
                up_guess_rad = d
                outp.Circumference = up_guess_rad * Math.PI * 2
                outp.Radius = up_guess_rad
                Dim up_guess_circ_dega As Single = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Angle = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Height = height
                Dim y As Single = Math.Sqrt(up_guess_rad * up_guess_rad - (up_guess_rad - height) * (up_guess_rad - height))
                y = y * 2
                If Math.Abs(y) <= 0.00001 Then
                    y = d
                End If
                outp.Width = y
                Dim x As Single = d - height
                outp.Apothem = x
                outp.Arc = arc
                Dim z As Single = y / 2
                outp.Area = d * d * Math.PI / 360 * up_guess_circ_dega - z * x
                Return True
            End If
            step_d = step_d / 2
            ' A positive error means the trial height is still too large, so d grows.
            If error_rad > 0 Then
                d = d + step_d
            Else
                d = d - step_d
            End If
        Next
        Return False
    End Function

    'arcap()
    'Apothem = sqrt( r^2 - w^2/4) = sqrt( r^2 - (r^2 - (r - a)^2)
    '  note a < r
    'arc = r * theta
    'r = (a^2 + w^2/4)/ 2a

    Public Function arcap(ByVal arc As Single, ByVal ap As Single) As Boolean
        ' Finds the radius at which an arc of length arc has its chord at distance ap from the
        ' centre. rad_res is d·cos(half angle), the trial apothem, and error_rad is the wanted
        ' apothem minus it. The trial apothem grows with d from zero at a semicircle, so a
        ' negative error means d is too large.
        Dim rad_res As Single = 0.0!
        Dim up_guess_circ As Single
        Dim up_guess_rad As Single = 0.0!
        Dim arc_o_circ_deg As Single
        Dim error_rad As Single = 0.0!
        Dim step_d As Single
        Dim i As Integer
        Dim d As Single
        ' The first radius tried is arc / π, where the arc is a semicircle, then at most 100
        ' doublings. Smaller radii wrap the arc round the circle and can bracket a false root.
        d = arc / Math.PI / 2
        up_guess_circ = 0
        arc_o_circ_deg = arc / up_guess_circ * 360
        step_d = d
        ' Example: arc 10, ap 0. The first trial d = 10/π = 3.183 makes the half angle 90° and the
        ' trial apothem 0, so it matches at once and reports a semicircle of width 6.366.
        For i = 1 To 100
            d = d * 2
            up_guess_circ = d * 2 * Math.PI
            arc_o_circ_deg = arc / up_guess_circ * 360
            arc_o_circ_deg = arc_o_circ_deg / 2
            arc_o_circ_deg = 90 - arc_o_circ_deg
            rad_res = Math.Sin(arc_o_circ_deg / 180 * Math.PI) * d
            error_rad = ap - rad_res
            If Math.Abs(error_rad) < 0.0001 Then
                up_guess_rad = d
                outp.Circumference = up_guess_rad * Math.PI * 2
                outp.Radius = up_guess_rad
                Dim angle_d As Single = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Angle = Math.Abs(arc_o_circ_deg * 2 - 180)
                ' The half chord uses ap squared, so a negative ap gives the same width while the
                ' height r − ap exceeds the radius.
                Dim y As Single = Math.Sqrt(up_guess_rad * up_guess_rad - ap * ap)
                y = y * 2
                If Math.Abs(y) <= 0.00001 Then
                    y = d
                End If
                outp.Width = y
                outp.Height = up_guess_rad - ap
                outp.Apothem = ap
                outp.Arc = arc
                Dim z As Single = y / 2
                ' Sector minus triangle; a negative ap turns the subtraction into an addition.
                outp.Area = d * d * Math.PI / 360 * angle_d - z * ap
                Return True
            End If
            ' A negative ap makes the first error negative, so the loop exits at once with step_d
            ' = arc/(2π), a full circle, and bisection then searches segments larger than a
            ' semicircle.
            If error_rad < 0 Then Exit For
            step_d = d
        Next
        For i = 1 To 300
            up_guess_circ = d * 2 * Math.PI
            arc_o_circ_deg = arc / up_guess_circ * 360
            arc_o_circ_deg = arc_o_circ_deg / 2
            arc_o_circ_deg = 90 - arc_o_circ_deg
            rad_res = Math.Sin(arc_o_circ_deg / 180 * Math.PI) * d
            error_rad = ap - rad_res
            If Math.Abs(error_rad) < 0.0001 Then
                up_guess_rad = d
                outp.Circumference = up_guess_rad * Math.PI * 2
                outp.Radius = up_guess_rad
                Dim angle_d As Single = Math.Abs(arc_o_circ_deg * 2 - 180)
                outp.Angle = Math.Abs(arc_o_circ_deg * 2 - 180)
                Dim x As Single = Math.Sqrt(up_guess_rad * up_guess_rad - ap * ap)
                x = x * 2
                If Math.Abs(x) <= 0.00001 Then
                    x = d
                End If
                outp.Width = x
                outp.Height = up_guess_rad - ap
                outp.Apothem = ap
                outp.Arc = arc
                Dim y As Single = x / 2
                outp.Area = d * d * Math.PI / 360 * angle_d - y * ap
                Return True
            End If
            step_d = step_d / 2
            ' A positive error means the trial apothem is still too small, so d grows.
            If error_rad > 0 Then
                d = d + step_d
            Else
                d = d - step_d
            End If
        Next
        Return False
    End Function

    'angleheight()
    'apothem = r*Math.Cos(angle)   also   apothem = r - height
    'width = 2r*sin(angle)
    'length of radius = r = height + apothem
    'area = area of partial pice of circle minus triangle    .5 *w *a
    'Area partailCriccle =  r^2*3.14 Angle/degrees  /360
    'Area triangle  = width *apothem / 2
    'circumference = r *2*3.14159
    'arc = angle /360 * circumf
    'radius = height + apothem

    'newAdj =  r*Math.Cos(angle/2) = r * newOp/r =  r - h
    'r = Cosine(angle/2)*r + h
    'r - cos(angle/2)*r = height
    'r*(1 - cos(angle/2)) = height
    'r = height / (1 - cos(angle/2))

    Public Function angleheight(ByVal angle As Single, ByVal height As Single) As Boolean
        ' Finds the radius for a segment with central angle angle, in degrees, and the given
        ' height by solving r·cos(angle/2) + height = r. error_rad equals height − r(1 −
        ' cos(angle/2)): positive for small r and falling as r grows, so a negative error means
        ' the radius is too large. The doubling starts from a fixed 0.001, not from the inputs.
        Dim rad_res As Single = 0.0!
        Dim up_guess_rad As Single
        Dim error_rad As Single
        Dim width_adj As Single
        Dim circ As Single
        Dim lowradius As Single
        Dim error_x As Single
        Dim i As Integer
        Dim guess_rad As Single
        Dim up_guess_circ As Single
        Dim apothem As Single
        error_rad = 0
        guess_rad = 0.001
        apothem = 0
        lowradius = 0.001

        ' Example: angle 180, height 5, so the answer is r = 5. The apothem is about 0, so the
        ' error is about 5 − r: positive up to r = 4.096 and negative at 8.192, leaving lowradius
        ' at 4.096.
        For i = 1 To 100
            guess_rad = guess_rad * 2
            apothem = Math.Cos(angle / 2 / 180 * Math.PI) * guess_rad
            rad_res = apothem + height
            error_rad = rad_res - guess_rad
            If Math.Abs(error_rad) < 0.0001 Then
                ' Subtracting error_x sets the radius to apothem + height, so radius, apothem and
                ' height agree exactly.
                error_x = guess_rad - apothem - height
                ' In this loop error_x is just −error_rad, already under 0.0001, so the 0.1 check
                ' cannot reject here.
                If Math.Abs(error_x) > 0.1 Then Return False   'did not find a fine enough solution in 400 iterations   Can happen in theory, but if so, can't give precise answer.
                guess_rad = guess_rad - error_x
                apothem = guess_rad - height
                outp.Radius = guess_rad
                outp.Angle = angle
                outp.Apothem = apothem
                ' width_adj is the half chord, and half chord × apothem is the triangle, half of
                ' width × apothem, taken off the sector.
                width_adj = Math.Sqrt(guess_rad * guess_rad - apothem * apothem)
                outp.Area = guess_rad * guess_rad * Math.PI / 360 * angle - width_adj * apothem
                up_guess_circ = guess_rad * Math.PI * 2
                outp.Circumference = up_guess_circ
                outp.Height = height
                outp.Radius = guess_rad
                ' The arc is the angle's share of the circumference.
                outp.Arc = up_guess_circ / 360 * angle
                outp.Width = width_adj * 2  ' big width
                Return True     'solution found
            End If
            If error_rad < 0 Then Exit For
            ' lowradius holds the last radius that still gave a positive error.
            lowradius = guess_rad
        Next

        ' The root lies between lowradius and twice lowradius, so the search starts at the midpoint,
        ' 1.5 times lowradius. Because lowradius starts at 0.001, a segment whose radius is below
        ' 0.001 is never bracketed.
        up_guess_rad = lowradius / 2
        guess_rad = lowradius + up_guess_rad

        ' Continuing the example: the guess 6.144 with step 2.048 has a negative error, so the
        ' step halves to 1.024 and the guess drops to 5.12, and so on until the error falls under
        ' 0.0001.
        For i = 1 To 300
            apothem = Math.Cos(angle / 2 / 180 * Math.PI) * guess_rad
            rad_res = apothem + height
            error_rad = rad_res - guess_rad
            If error_rad < 0 Then
                up_guess_rad = up_guess_rad / 2
                guess_rad = guess_rad - up_guess_rad
            Else
                up_guess_rad = up_guess_rad / 2
                guess_rad = guess_rad + up_guess_rad
            End If
            ' guess_rad was already stepped above, so error_x compares the stepped guess with the
            ' old apothem. Subtracting it restores radius = apothem + height, and the 0.1 check
            ' rejects a step that moved too far.
            If Math.Abs(error_rad) < 0.0001 Then
                error_x = guess_rad - apothem - height
                If Math.Abs(error_x) > 0.1 Then Return False   'did not find a fine enough solution in 400 iterations   Can happen in theory, but if so, can't give precise answer.
                guess_rad = guess_rad - error_x
                apothem = guess_rad - height
                outp.Radius = guess_rad
                outp.Angle = angle
                outp.Apothem = apothem
                width_adj = Math.Sqrt(guess_rad * guess_rad - apothem * apothem)
                outp.Area = guess_rad * guess_rad * Math.PI / 360 * angle - width_adj * apothem
                circ = guess_rad * Math.PI * 2
                outp.Circumference = circ
                outp.Height = height
                outp.Radius = guess_rad
                outp.Arc = circ / 360 * angle
                outp.Width = width_adj * 2  ' big width
                Return True     'solution found
            End If
        Next
        ' Reached after 300 steps without a match; a rejected error_x returns earlier, also before
        ' outp is written.
        Return False
    End Function

    ''' <summary>
    ''' Closed-form case: with arc and angle known, the circumference is arc·360/angle and every
    ''' other measure follows with no search. Example: arc 10, angle 180 gives circumference 20,
    ''' radius 3.183, half chord 3.183, apothem about 0, height 3.183, area about 15.92 and width
    ''' 6.366.
    ''' </summary>
    Public Function arcangle(ByVal arc As Single, ByVal angle As Single) As Boolean
        Try
            Dim d As Single = arc / angle * 360
            Dim radius As Single = d / Math.PI / 2
            ' width holds only the half chord until it is doubled when stored in outp.
            Dim width As Single = Math.Sin(angle / 2 / 180 * Math.PI) * radius
            Dim height As Single
            Dim apothem As Single
            Dim area As Single
            apothem = Math.Cos(angle / 2 / 180 * Math.PI) * radius
            height = radius - apothem
            ' Past 180° the cosine, and so the apothem, is negative, and the triangle of apothem ×
            ' half chord is added to the sector.
            area = radius * radius * Math.PI * angle / 360 - apothem * width
            outp.Angle = angle
            outp.Apothem = apothem
            outp.Arc = arc
            outp.Area = area
            outp.Circumference = d
            outp.Height = height
            outp.Radius = radius
            outp.Width = width * 2
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Handles a whole circle given its radius or its circumference. A zero argument counts as not
    ''' given and is derived from the other, rounded to three places; a non-zero argument is shown
    ''' unrounded and not checked against the other. The area always comes from the radius, so with
    ''' both zero every figure is 0. Example: rad 0, circ 10 gives radius 1.592 and area 7.962.
    ''' </summary>
    Public Sub simple(ByVal rad As Single, ByVal circ As Single)
        If rad = 0 Then rad = Math.Round(circ / Math.PI / 2, 3)
        TextBoxRadius.Text = rad
        If circ = 0 Then circ = Math.Round(rad * Math.PI * 2, 3)
        TextBoxCircumference.Text = circ
        TextBoxArea.Text = Math.Round((rad * rad * Math.PI), 3)
        ' The segment-only measures have no meaning for a whole circle, so their boxes show NA.
        TextBoxAngle.Text = "NA"
        TextBoxApothem.Text = "NA"
        TextBoxArc.Text = "NA"
        TextBoxHeight.Text = "NA"
        TextBoxWidth.Text = "NA"
    End Sub

End Class
