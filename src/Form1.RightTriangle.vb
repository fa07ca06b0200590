' Solves a right triangle: two list boxes choose which two quantities are given (index 0 angle in
' degrees, 1 hypotenuse, 2 adjacent, 3 opposite, as the formulas use them), their values are typed
' into TrigTextBox1 and TrigTextBox2, and one of four buttons passes the wanted quantity's index
' to TrigCalculate, which writes the answer to TrigTextBox3. enablebuttons runs on every list
' selection change and enables only the buttons for the two quantities not chosen. KeyPress
' handlers limit numeric fields to digits, the form's decsep separator, minus and backspace. The
' other members show a day-count dialog, format a total with group separators, and update the
' period label and periods_str.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' b follows the list boxes' numbering. The outer branch picks the quantity named first, the
    ''' middle branch the second, and the inner branch the one to find. Values are read from the
    ''' boxes in the order the lists name them, so a swapped pair reaches a mirrored branch that
    ''' reads the boxes the other way round.
    ''' </summary>
    Function TrigCalculate(ByVal b As Integer) As Boolean

        ' Clearing the output first means every early exit below leaves it blank rather than
        ' showing the previous answer.
        TrigTextBox3.Text = ""         'blank textbox1
        Dim angle As Single
        Dim opposite As Single
        Dim hypotenuse As Single
        Dim result As Single
        Dim adjacent As Single

        Dim radians As Single

        ' SelectedIndex -1 means nothing is chosen; this test must come before the equality test,
        ' which would also match two unselected lists.
        If TrigListBox1.SelectedIndex = -1 Or TrigListBox2.SelectedIndex = -1 Then
            MessageBox.Show("You must select two parameters.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        'If first trig parameter is empty or non-numeric
        If Not IsNumeric(TrigTextBox1.Text) And Not IsNumeric(TrigTextBox2.Text) Then
            ' Shown only when neither box is numeric. If just one box is non-numeric, it passes
            ' here and its CType conversion below throws into the Catch.
            MessageBox.Show("You must enter the values of two parameters.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        ' Both indices are known to be 0 or more here, so equality means the same quantity was
        ' chosen twice.
        If TrigListBox1.SelectedIndex = TrigListBox2.SelectedIndex Then
            MessageBox.Show("You must select two different parameters.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        ' An empty box can still get past the IsNumeric test when the other box is numeric, so
        ' each box is checked on its own and gets focus.
        If TrigTextBox1.Text = "" Then
            MessageBox.Show("You must specify two values.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TrigTextBox1.Focus()
            Exit Function
        End If

        If TrigTextBox2.Text = "" Then
            MessageBox.Show("You must specify two values.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TrigTextBox2.Focus()
            Exit Function
        End If

        ' Each branch stores the text of the formula lines it runs in these strings; sub4 and sub5
        ' are not assigned anywhere in this method.
        Dim sub1 As String = ""
        Dim sub2 As String = ""
        Dim sub3 As String = ""
        Dim sub4 As String = ""
        Dim sub5 As String = ""

        Try

            ' Angle named first, so TrigTextBox1 holds degrees.
            If TrigListBox1.SelectedIndex = 0 Then

                'angle and hyp
                If TrigListBox2.SelectedIndex = 1 Then
                    'find adj
                    If b = 2 Then
                        angle = CType(TrigTextBox1.Text, Single)
                        hypotenuse = CType(TrigTextBox2.Text, Single)
                        ' Degrees to radians, e.g. 30 / 180 * π = 0.5236; with hypotenuse 10, Cos
                        ' gives 0.866 and the adjacent side is 8.66.
                        radians = angle / 180 * Math.PI
                        result = Math.Cos(radians) * hypotenuse

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = Math.Cos(radians) * hypotenuse"

                        'find opp
                    ElseIf b = 3 Then
                        angle = CType(TrigTextBox1.Text, Single)
                        hypotenuse = CType(TrigTextBox2.Text, Single)
                        radians = angle / 180 * Math.PI
                        ' Opposite = hypotenuse × sin(angle), e.g. 10 × sin 30° = 5.
                        result = Math.Sin(radians) * hypotenuse

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = Math.Sin(radians) * hypotenuse"
                    End If

                    'angle and adj
                ElseIf TrigListBox2.SelectedIndex = 2 Then

                    'find hyp
                    If b = 1 Then
                        angle = CType(TrigTextBox1.Text, Single)
                        adjacent = CType(TrigTextBox2.Text, Single)
                        radians = angle / 180 * Math.PI
                        ' Hypotenuse = adjacent / cos(angle), e.g. 8.66 / 0.866 = 10. Near 90° the
                        ' cosine is tiny and the result becomes very large instead of raising an
                        ' error.
                        result = adjacent / Math.Cos(radians)

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = adjacent / Math.Cos(radians)"

                        'find opp
                    ElseIf b = 3 Then
                        angle = CType(TrigTextBox1.Text, Single)
                        adjacent = CType(TrigTextBox2.Text, Single)
                        radians = angle / 180 * Math.PI
                        ' Opposite = adjacent × tan(angle), e.g. 8.66 × tan 30° (0.577) = 5.
                        result = Math.Tan(radians) * adjacent

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = Math.Tan(radians) * adjacent"
                    End If

                    'angle and opp
                ElseIf TrigListBox2.SelectedIndex = 3 Then

                    'find hyp
                    If b = 1 Then
                        angle = CType(TrigTextBox1.Text, Single)
                        opposite = CType(TrigTextBox2.Text, Single)
                        radians = angle / 180 * Math.PI
                        ' Hypotenuse = opposite / sin(angle). An angle of 0 makes this a
                        ' floating-point division by zero, which gives Infinity rather than an
                        ' exception.
                        result = opposite / Math.Sin(radians)

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = opposite / Math.Sin(radians)"

                        'find adj
                    ElseIf b = 2 Then
                        angle = CType(TrigTextBox1.Text, Single)
                        opposite = CType(TrigTextBox2.Text, Single)
                        ' Uses the complementary angle because tan(90° − A) = adjacent / opposite.
                        ' With A = 30 and opposite 5: tan 60° = 1.732, and 1.732 × 5 = 8.66.
                        radians = (90 - angle) / 180 * Math.PI
                        result = Math.Tan(radians) * opposite

                        sub1 = "radians = (90 - angle) / 180 * Math.PI"
                        sub2 = "result = Math.Tan(radians) * opposite"
                    End If

                Else
                    ' This and the other inner Else messages do not exit the function, so
                    ' execution continues to the line that writes result, and 0 is shown.
                    MessageBox.Show("Incorrect selection *.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            ElseIf TrigListBox1.SelectedIndex = 1 Then

                'hyp and angle
                If TrigListBox2.SelectedIndex = 0 Then
                    'find adj
                    If b = 2 Then

                        ' Hypotenuse named first, so the angle comes from TrigTextBox2 and the
                        ' hypotenuse from TrigTextBox1; the formulas match the angle-first branch.
                        angle = CType(TrigTextBox2.Text, Single)
                        hypotenuse = CType(TrigTextBox1.Text, Single)
                        radians = angle / 180 * Math.PI
                        result = Math.Cos(radians) * hypotenuse

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = Math.Cos(radians) * hypotenuse"

                        'find opp
                    ElseIf b = 3 Then
                        angle = CType(TrigTextBox2.Text, Single)
                        hypotenuse = CType(TrigTextBox1.Text, Single)
                        radians = angle / 180 * Math.PI
                        result = Math.Sin(radians) * hypotenuse


                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = Math.Sin(radians) * hypotenuse"
                    End If

                    'hypotenuse and adjacent
                ElseIf TrigListBox2.SelectedIndex = 2 Then
                    'find angle
                    If b = 0 Then

                        hypotenuse = CType(TrigTextBox1.Text, Single)
                        adjacent = CType(TrigTextBox2.Text, Single)
                        ' Angle = acos(adjacent / hypotenuse), e.g. acos(8 / 10) = 0.6435 rad,
                        ' which converts to 36.87°. When adjacent exceeds hypotenuse the ratio is
                        ' above 1 and Acos returns NaN, which is displayed rather than thrown.
                        radians = Math.Acos(adjacent / hypotenuse)
                        result = radians * 180 / Math.PI

                        sub1 = "radians = Math.Acos(adjacent / hypotenuse)"
                        sub2 = "result = radians * 180 / Math.PI"

                        'find opposite
                    ElseIf b = 3 Then
                        hypotenuse = CType(TrigTextBox1.Text, Single)
                        adjacent = CType(TrigTextBox2.Text, Single)
                        ' Pythagoras, e.g. √(10² − 8²) = √36 = 6. If adjacent is larger than
                        ' hypotenuse, the negative square root gives NaN.
                        result = Math.Sqrt(hypotenuse * hypotenuse - adjacent * adjacent)

                        sub1 = "result = Math.Sqrt((hypotenuse * hypotenuse) - (adjacent * adjacent))"

                    End If

                    'hypotenuse and opposite
                ElseIf TrigListBox2.SelectedIndex = 3 Then
                    'find adjacent
                    If b = 2 Then

                        hypotenuse = CType(TrigTextBox1.Text, Single)
                        opposite = CType(TrigTextBox2.Text, Single)

                        result = Math.Sqrt((hypotenuse * hypotenuse - opposite * opposite))

                        sub1 = "result = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))"

                        'find angle
                    ElseIf b = 0 Then
                        hypotenuse = CType(TrigTextBox1.Text, Single)
                        opposite = CType(TrigTextBox2.Text, Single)

                        ' The angle is found through the adjacent side first, e.g. hypotenuse 5,
                        ' opposite 3 → adjacent 4 → acos(4 / 5) = 36.87°.
                        adjacent = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))

                        radians = Math.Acos(adjacent / hypotenuse)
                        result = radians * 180 / Math.PI


                        sub1 = "adjacent = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))"
                        sub2 = "radians = Math.Acos(adjacent / hypotenuse)"
                        sub3 = "result = radians * 180 / Math.PI"

                    End If

                Else
                    MessageBox.Show("Incorrect selection **.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            ElseIf TrigListBox1.SelectedIndex = 2 Then

                'adjacent and angle
                If TrigListBox2.SelectedIndex = 0 Then
                    'find hyp
                    If b = 1 Then
                        angle = CType(TrigTextBox2.Text, Single)
                        adjacent = CType(TrigTextBox1.Text, Single)
                        radians = angle / 180 * Math.PI
                        result = adjacent / Math.Cos(radians)

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = adjacent / Math.Cos(radians)"


                        'find opp
                    ElseIf b = 3 Then
                        angle = CType(TrigTextBox2.Text, Single)
                        adjacent = CType(TrigTextBox1.Text, Single)
                        radians = angle / 180 * Math.PI
                        result = Math.Tan(radians) * adjacent

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = Math.Tan(radians) * adjacent"
                    End If

                    'adjacent and hypotenuse
                ElseIf TrigListBox2.SelectedIndex = 1 Then
                    ' Finds the angle. Adjacent is named first, so it is read from TrigTextBox1
                    ' and the hypotenuse from TrigTextBox2.
                    If b = 0 Then

                        hypotenuse = CType(TrigTextBox2.Text, Single)
                        adjacent = CType(TrigTextBox1.Text, Single)
                        radians = Math.Acos(adjacent / hypotenuse)
                        result = radians * 180 / Math.PI

                        sub1 = "radians = Math.Acos(adjacent / hypotenuse)"
                        sub2 = "result = radians * 180 / Math.PI"

                        'find opposite
                    ElseIf b = 3 Then
                        hypotenuse = CType(TrigTextBox2.Text, Single)
                        adjacent = CType(TrigTextBox1.Text, Single)
                        result = Math.Sqrt(hypotenuse * hypotenuse - adjacent * adjacent)

                        sub1 = "result = Math.Sqrt((hypotenuse * hypotenuse) - (adjacent * adjacent))"
                    End If

                    'adjacent and opposite
                ElseIf TrigListBox2.SelectedIndex = 3 Then

                    'find angle
                    If b = 0 Then

                        opposite = CType(TrigTextBox2.Text, Single)
                        adjacent = CType(TrigTextBox1.Text, Single)
                        ' The hypotenuse is built first so that Acos can be used, e.g. adjacent 4,
                        ' opposite 3 → hypotenuse 5 → acos(0.8) = 36.87°. Both sides zero gives 0
                        ' / 0, which is NaN.
                        hypotenuse = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))

                        radians = Math.Acos(adjacent / hypotenuse)
                        result = radians * 180 / Math.PI

                        sub1 = "hypotenuse = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))"
                        sub2 = "radians = Math.Acos(adjacent / hypotenuse)"
                        sub3 = "result = radians * 180 / Math.PI"

                    ElseIf b = 1 Then

                        opposite = CType(TrigTextBox2.Text, Single)
                        adjacent = CType(TrigTextBox1.Text, Single)

                        ' Hypotenuse = √(opposite² + adjacent²), e.g. 3 and 4 give 5.
                        result = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))

                        sub1 = "result = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))"

                    End If

                Else
                    MessageBox.Show("Incorrect selection ***.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If

            ElseIf TrigListBox1.SelectedIndex = 3 Then

                'opposite and angle
                If TrigListBox2.SelectedIndex = 0 Then
                    'find hyp
                    If b = 1 Then
                        ' Opposite named first: TrigTextBox1 holds the side and TrigTextBox2 the
                        ' angle. The formulas mirror the angle-and-opposite branch.
                        angle = CType(TrigTextBox2.Text, Single)
                        opposite = CType(TrigTextBox1.Text, Single)
                        radians = angle / 180 * Math.PI
                        result = opposite / Math.Sin(radians)

                        sub1 = "radians = angle / 180 * Math.PI"
                        sub2 = "result = opposite / Math.Sin(radians)"
                        'find adj
                    ElseIf b = 2 Then
                        angle = CType(TrigTextBox2.Text, Single)
                        opposite = CType(TrigTextBox1.Text, Single)
                        ' Same complementary-angle step as the angle-first branch: adjacent =
                        ' opposite × tan(90° − angle).
                        radians = (90 - angle) / 180 * Math.PI
                        result = Math.Tan(radians) * opposite

                        sub1 = "radians = (90 - angle) / 180 * Math.PI"
                        sub3 = "result = Math.Tan(radians) * opposite"
                    End If


                    'opposite and hypotenuse
                ElseIf TrigListBox2.SelectedIndex = 1 Then
                    If b = 0 Then

                        ' Finds the angle. Opposite is read from TrigTextBox1, the hypotenuse from
                        ' TrigTextBox2, and the route goes through the adjacent side as in the
                        ' mirrored branch.
                        opposite = CType(TrigTextBox1.Text, Single)
                        hypotenuse = CType(TrigTextBox2.Text, Single)
                        adjacent = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))

                        radians = Math.Acos(adjacent / hypotenuse)
                        result = radians * 180 / Math.PI


                        sub1 = "adjacent = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))"
                        sub2 = "radians = Math.Acos(adjacent / hypotenuse)"
                        sub3 = "result = radians * 180 / Math.PI"

                        'find adj
                    ElseIf b = 2 Then
                        opposite = CType(TrigTextBox1.Text, Single)
                        hypotenuse = CType(TrigTextBox2.Text, Single)
                        result = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))

                        sub2 = "result = Math.Sqrt((hypotenuse * hypotenuse) - (opposite * opposite))"

                    End If
                    'opposite and adjacent
                ElseIf TrigListBox2.SelectedIndex = 2 Then

                    'find angle
                    If b = 0 Then

                        ' Opposite from TrigTextBox1, adjacent from TrigTextBox2; the angle is
                        ' found through the hypotenuse, as in the adjacent-first branch.
                        opposite = CType(TrigTextBox1.Text, Single)
                        adjacent = CType(TrigTextBox2.Text, Single)
                        hypotenuse = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))

                        radians = Math.Acos(adjacent / hypotenuse)
                        result = radians * 180 / Math.PI

                        sub1 = "hypotenuse = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))"
                        sub2 = "radians = Math.Acos(adjacent / hypotenuse)"
                        sub3 = "result = radians * 180 / Math.PI"

                    ElseIf b = 1 Then
                        opposite = CType(TrigTextBox1.Text, Single)
                        adjacent = CType(TrigTextBox2.Text, Single)
                        result = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))

                        sub1 = "result = Math.Sqrt((opposite * opposite) + (adjacent * adjacent))"

                    End If

                Else
                    MessageBox.Show("Incorrect selection ****.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                ' Reached only for a first-list index above 3. Exiting here skips writing result.
                MessageBox.Show("Incorrect selection.", "Missing input data", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            ' Single holds about seven significant digits, and the implicit conversion to text
            ' uses the current culture. If b names one of the given quantities, no inner branch
            ' assigns result, so 0 is shown; enablebuttons keeps those buttons disabled.
            TrigTextBox3.Text = result
        Catch ex As Exception
            ' Catches conversion failures from text the KeyPress filter still allows, such as a
            ' lone "-" or two separators. Chr(13) & Chr(10) puts the exception text on its own
            ' line.
            MessageBox.Show("Error." & Chr(13) & Chr(10) & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function


    ''' <summary>
    ''' Each button asks for one quantity: TrigButton3 the angle, 4 the hypotenuse, 5 the adjacent
    ''' side, 6 the opposite side.
    ''' </summary>
    Private Sub TrigButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrigButton3.Click
        TrigCalculate(0)
    End Sub

    Private Sub TrigButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrigButton4.Click
        TrigCalculate(1)
    End Sub

    Private Sub TrigButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrigButton5.Click
        TrigCalculate(2)
    End Sub

    Private Sub TrigButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrigButton6.Click
        TrigCalculate(3)
    End Sub

    ''' <summary>
    ''' Changing either list refreshes which buttons are enabled and moves focus to the matching
    ''' value box.
    ''' </summary>
    Private Sub TrigListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrigListBox1.SelectedIndexChanged
        enablebuttons()
        TrigTextBox1.Focus()

    End Sub

    Private Sub TrigListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrigListBox2.SelectedIndexChanged
        enablebuttons()
        TrigTextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Keeps a button enabled only when it asks for a quantity that was not given, so that
    ''' TrigCalculate receives a b with a formula. buttons(3) declares four elements, indices 0 to
    ''' 3, and a list index above 3 would fall outside the array.
    ''' </summary>
    Sub enablebuttons()
        Dim buttons(3) As Boolean

        ' This branch also covers both lists being unselected, since -1 equals -1.
        If TrigListBox1.SelectedIndex = TrigListBox2.SelectedIndex Then
            buttons(0) = False
            buttons(1) = False
            buttons(2) = False
            buttons(3) = False
        ElseIf TrigListBox1.SelectedIndex <> -1 And TrigListBox2.SelectedIndex <> -1 Then
            buttons(0) = True
            buttons(1) = True
            buttons(2) = True
            buttons(3) = True

            ' Example: first list 1 (hypotenuse) and second list 3 (opposite) leave buttons 0 and
            ' 2 enabled, so only the angle and the adjacent side can be asked for.
            buttons(TrigListBox1.SelectedIndex) = False
            buttons(TrigListBox2.SelectedIndex) = False
        Else
            buttons(0) = False
            buttons(1) = False
            buttons(2) = False
            buttons(3) = False
        End If

        TrigButton3.Enabled = buttons(0)
        TrigButton4.Enabled = buttons(1)
        TrigButton5.Enabled = buttons(2)
        TrigButton6.Enabled = buttons(3)


    End Sub


    Private Sub ButtonDayCalculator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDayCalculator.Click

        ' Index 1 of ComboBoxYearDays1 is the setting in which the day calculator is refused.
        If ComboBoxYearDays1.SelectedIndex = 1 Then
            Dim message As String
            message = "The Day Caluclator is disabled for 360-Days setting."
            MessageBox.Show(message, "Day Calculator", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        'show the new form
        frmDays.ShowDialog()

        Dim days As Integer

        ' ShowDialog blocks until frmDays closes, so the text read here is whatever the dialog
        ' left. The implicit conversion to Integer throws on empty or non-numeric text, and there
        ' is no Try in this method.
        days = frmDays.TextBoxNumberDays.Text

        ' A count of zero leaves Field3 unchanged.
        If days <> 0 Then
            Field3.Text = days
        End If

    End Sub


    ''' <summary>
    ''' Records the last clicked trig box in the form-level field tb.
    ''' </summary>
    Private Sub TrigTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrigTextBox1.Click
        tb = TrigTextBox1
    End Sub

    Private Sub TrigTextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrigTextBox2.Click
        tb = TrigTextBox2

    End Sub

    Private Sub TrigTextBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrigTextBox3.Click
        tb = TrigTextBox3
    End Sub

    Private Sub TrigTextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TrigTextBox1.KeyPress
        Dim d As String = e.KeyChar
        ' Allows digits, the decsep separator, minus and backspace (Asc 8). Each key is checked
        ' alone, so sequences such as "1-2" or two separators can still be typed.
        If Not IsNumeric(d) And Not d = decsep And Not d = "-" And Not Asc(d) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TrigTextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TrigTextBox2.KeyPress
        Dim d As String = e.KeyChar
        If Not IsNumeric(d) And Not d = decsep And Not d = "-" And Not Asc(d) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Termsoptions14_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TextBoxData1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxData1.KeyPress
        Dim a As String = e.KeyChar
        If Not IsNumeric(a) And Not a = decsep And Not a = "-" And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxData2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxData2.KeyPress
        Dim a As String = e.KeyChar
        ' Allows only digits and backspace, and the "0" key is refused in every position.
        If (Not IsNumeric(a) And Not Asc(a) = 8) Or a = "0" Then
            e.Handled = True
        End If
    End Sub

    Private Sub Field0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field0.KeyPress
        Dim a As String = e.KeyChar
        If Not IsNumeric(a) And Not a = decsep And Not a = "-" And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Field4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field4.KeyPress
        Dim a As String = e.KeyChar
        If Not IsNumeric(a) And Not a = decsep And Not a = "-" And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Field1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field1.KeyPress
        Dim a As String = e.KeyChar
        If Not IsNumeric(a) And Not a = decsep And Not a = "-" And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Field2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field2.KeyPress
        Dim a As String = e.KeyChar
        If Not IsNumeric(a) And Not a = decsep And Not a = "-" And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub Field3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field3.KeyPress
        Dim a As String = e.KeyChar
        ' Allows digits and backspace only, with no separator or minus, which keeps Field3 to
        ' whole day counts like those the day calculator writes.
        If Not IsNumeric(a) And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxInterest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxInterest.Click
        ' Clicking the interest box clears the period text in LabelPeriod.
        LabelPeriod.Text = ""
    End Sub

    Private Sub TextBoxInterest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxInterest.KeyPress
        Dim a As String = e.KeyChar
        If Not IsNumeric(a) And Not a = decsep And Not a = "-" And Not Asc(a) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxTotal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxTotal.Click
        ' A click on the total box sends the caret to the end of TextBoxAmount and gives that box
        ' focus.
        TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
        TextBoxAmount.Focus()
    End Sub

    Private Sub Form1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Runs closeit while the form closes.
        closeit()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Process.Start opens the address with the system's default handler. Close releases only
        ' this Process object, not the program it opened, and any failure is shown in a message
        ' box.
        Try
            Dim p As New System.Diagnostics.Process
            p.StartInfo.FileName = "http://www.sample-vendor.example"
            p.Start()
            p.Close()
        Catch exception As System.Exception
            MessageBox.Show(exception.Message, "CD and DVD Printing and Duplication", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub

    ''' <summary>
    ''' Amounts below 1000, negatives included, are shown unformatted. Larger amounts get group
    ''' separators while keeping exactly the number of decimals the plain text has.
    ''' </summary>
    Public Sub reformatamount(ByVal amt As Double)
        If amt < 1000 Then
            TextBoxTotal.Text = amt
        Else
            Dim amt_str As String = amt.ToString()
            Dim decsep_pos As Integer
            ' If decsep is not the separator that ToString uses, this search returns -1, and N0
            ' then rounds away any fraction.
            decsep_pos = amt_str.IndexOf(decsep)

            If decsep_pos = -1 Then
                TextBoxTotal.Text = String.Format("{0:N0}", amt)
            Else

                Dim decimal2 As Integer  'number of decimal points

                ' Counts the digits after the separator, e.g. "1234.5" has length 6 and the
                ' separator at 4, giving 6 − 4 − 1 = 1 decimal, so N1 shows 1,234.5 in a culture
                ' that uses commas for grouping.
                decimal2 = amt_str.Length - amt_str.IndexOf(decsep) - 1
                TextBoxTotal.Text = String.Format("{0:N" & decimal2 & "}", amt)

            End If

        End If

    End Sub



    Private Sub Termsoptions1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Each term option sets the label and periods_str to its unit, disables the day calculator
        ' button and clears the previous result.
        TheLabelPeriods.Text = "Periods: Years"
        ButtonDayCalculator.Enabled = False
        periods_str = "Years"
        TextBoxResult.Text = ""
    End Sub

    Private Sub Termsoptions2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        TheLabelPeriods.Text = "Periods: Quarters"
        ButtonDayCalculator.Enabled = False
        periods_str = "Quarters"
        TextBoxResult.Text = ""
    End Sub

    Private Sub Termsoptions3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        TheLabelPeriods.Text = "Periods: Months"
        ButtonDayCalculator.Enabled = False
        periods_str = "Months"
        TextBoxResult.Text = ""
    End Sub


End Class
