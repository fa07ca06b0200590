' Partial form code for a calculator window that solves triangles from three sides or from an
' angle and two sides, shows trigonometric values and unit conversions, and runs the clipboard and
' menu commands. The triangle handler reads semicolon-separated input and fills in a missing side.
' For angles above 90 degrees it gets that side from calcsuperangle. It then works out area,
' height and angles with the longest side as the base. Text-box Click handlers store the clicked
' box in tb, and the undo, cut, copy and paste items act on that box. Menu items for decimals,
' powers and functions set the shared field dec, pow or trig and then call action with a fixed
' code.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " definitions"
#End Region
#Region "Triangle"
    ''' <summary>
    ''' Solves a triangle and shows the area, the height onto the longest side and the three angles
    ''' in degrees. Any exception, such as a non-numeric field or fewer than three fields, ends in
    ''' the Catch with only a beep.
    ''' </summary>
    Private Sub ButtonTriangleCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTriangleCalc.Click
        Try
            Dim area As Single = 0
            Dim ref As Single = 0
            Dim heightp As Single = 0
            Dim angleA As Single = 0
            Dim angleB As Single = 0
            Dim angleC As Single = 0
            Dim angleA_b As Single = 0
            Dim angleB_b As Single = 0
            Dim angleC_b As Single = 0
            Dim base As Single = 0
            Dim supera As Single = 0
            Dim superb As Single = 0
            Dim r As String = ""

            Dim text As String = "Enter lengths of the three sides. "
            text &= "First value may be entered as an angle, "
            text &= "followed by length of the angle's adjoining side."
            text &= vbCrLf & "Examples:" & vbCrLf & "200;150;180    18deg;150;180    18deg;180;150"
            ' The prompt starts with the last accepted entry, because the shared defaultresponse
            ' is overwritten with every non-blank answer.
            r = InputBox(text, "Please enter data", defaultresponse)
            If r.Trim = "" Then Exit Sub
            defaultresponse = r

            Dim a As String = r
            ' Splitting on semicolons gives one string per value. Fields after the third are
            ' ignored. With fewer than three fields, ar(i) throws and the Catch beeps.
            Dim ar() As String = a.Split(";"c)
            Dim sidelengths(2) As Single
            Dim formatdeg As Boolean = False
            For i As Integer = 0 To 2
                If ar(i).Trim = "" Then
                    MessageBox.Show("Incorrect input.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                If i = 0 Then
                    ' A first field containing "deg" in any letter case marks angle input, and
                    ' side 0 stays zero until it is computed below.
                    If ar(0).ToLower.IndexOf("deg") > -1 Then
                        formatdeg = True
                    Else
                        sidelengths(i) = CSng(ar(i))
                    End If
                Else
                    sidelengths(i) = CSng(ar(i))
                End If
                ' Once formatdeg is set it stays set for the rest of the loop. In angle mode, the
                ' positivity check and the base tracking are skipped for all three fields.
                If Not formatdeg Then
                    If sidelengths(i) <= 0 Then
                        MessageBox.Show("Incorrect input.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' base keeps the largest side entered, so it ends as the longest side in plain
                    ' three-length input.
                    base = Math.Max(base, sidelengths(i))
                End If
            Next
            If formatdeg Then
                ' IndexOf must be above zero, so a number has to come before "deg". Input such as
                ' "deg18" computes nothing and leaves side 0 at zero.
                If ar(0).ToLower.IndexOf("deg") > 0 Then
                    ' Val reads only the leading numeric part, so "18deg" gives 18.
                    Dim angle As Single = CSng(Val(ar(0)))
                    If angle > 90 Then
                        ' An obtuse angle is passed to the iterative search. A zero return is its
                        ' failure signal.
                        Dim oppositeside As Double = calcsuperangle(angle, sidelengths(1), sidelengths(2))
                        If oppositeside = 0 Then
                            MessageBox.Show("Incompatible data.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        sidelengths(0) = CSng(oppositeside)
                        base = Math.Max(sidelengths(0), sidelengths(1))
                        base = Math.Max(base, sidelengths(2))
                    Else
                        ' For an acute angle, overlapx is the height from the far end of side 1
                        ' onto the unknown side. The unknown side is the sum of the two base
                        ' segments beside that height. Example 18deg;150;180: height ≈ 46.35,
                        ' segments ≈ 142.66 and 173.93, so side 0 ≈ 316.6. If side 2 is shorter
                        ' than the height, the root is NaN, and the NaN area check reports it.
                        angleA_b = CSng((angle / 180) * Math.PI)
                        Dim overlapx As Single = CSng(Math.Sin(angleA_b) * sidelengths(1))
                        sidelengths(0) = CSng(Math.Sqrt((sidelengths(1) * sidelengths(1)) - (overlapx * overlapx)) + Math.Sqrt((sidelengths(2) * sidelengths(2)) - (overlapx * overlapx)))
                        base = Math.Max(base, sidelengths(0))
                    End If
                End If
            End If
            ' Rotates the sides cyclically until the longest one sits in slot 0, trying one shift
            ' and then two. With the longest side as base, the height falls inside the triangle,
            ' so both base angles can be taken from Acos of segment over side.
            If Not sidelengths(0) = base Then
                Dim original(2) As Single
                original(0) = sidelengths(0)
                original(1) = sidelengths(1)
                original(2) = sidelengths(2)
                sidelengths(0) = original(1)
                sidelengths(1) = original(2)
                sidelengths(2) = original(0)
                If Not sidelengths(0) = base Then
                    sidelengths(0) = original(2)
                    sidelengths(1) = original(0)
                    sidelengths(2) = original(1)
                End If
            End If

            ' Heron's formula with semi-perimeter s. For 200;150;180, s = 265 and area =
            ' √(265·65·115·85) ≈ 12975.9. If the sides break the triangle inequality, one factor
            ' is negative and the area is NaN.
            Dim s As Single = (sidelengths(0) + sidelengths(1) + sidelengths(2)) / 2
            area = CSng(Math.Sqrt(s * (s - sidelengths(0)) * (s - sidelengths(1)) * (s - sidelengths(2))))
            ' The height onto the base follows from area = base·height/2, so 12975.9·2/200 ≈
            ' 129.76 in the example.
            heightp = (area * 2) / base
            Dim line1 As String = "Area = " & area
            Dim line2 As String = "Height (right-angle to " & base & " side = " & heightp

            Dim segment As Single = 0
            Dim t As Single = 0
            supera = 0
            superb = 0
            ' segment is the part of the base under side 1, beside the height. Acos of segment
            ' over side 1 is the angle between the base and side 1: about 59.9° in the example
            ' (75.25/150).
            segment = CSng(Math.Sqrt(sidelengths(1) * sidelengths(1) - heightp * heightp))
            t = CSng(Math.Acos(segment / sidelengths(1)))
            supera = CSng((t * 180) / Math.PI)
            Dim line3 As String = "Angle " & sidelengths(0).ToString & ":" & sidelengths(1).ToString & " = " & supera

            ' The same steps with side 2 give the other angle at the base.
            segment = CSng(Math.Sqrt(sidelengths(2) * sidelengths(2) - heightp * heightp))
            t = CSng(Math.Acos(segment / sidelengths(2)))
            superb = CSng((t * 180) / Math.PI)
            Dim line4 As String = "Angle " & sidelengths(0).ToString & ":" & sidelengths(2).ToString & " = " & superb

            ' The third angle comes from the 180° sum rather than a third Acos.
            Dim angleAB As Single = 180 - supera - superb
            Dim line5 As String = "Angle " & sidelengths(1).ToString & ":" & sidelengths(2).ToString & " = " & angleAB
            ' A zero angle means a flat triangle and is rejected. NaN values fail these equality
            ' tests and pass on to the next check.
            If supera = 0 Or superb = 0 Or angleAB = 0 Then
                MessageBox.Show("Error*: incompatible entries.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Catches the NaN area produced when the sides cannot form a triangle.
            If area.ToString = "NaN" Then
                MessageBox.Show("Error**: incompatible entries.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Dim outs As String = line1 & vbCrLf & line2 & vbCrLf & line3 & vbCrLf & line4 & vbCrLf & line5 & vbCrLf
            MessageBox.Show(outs, "Result", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            ' All input and math errors end here silently apart from the beep.
            Beep()
        End Try
    End Sub

#End Region
#Region "Trig_old"
    ''' <summary>
    ''' Reads one positive number and shows its sine, cosine, tangent and inverse functions,
    ''' treating the value as radians.
    ''' </summary>
    Sub domath()
        Dim r As String
        Dim a As String = "Please enter an amount and press OK button."
        r = InputBox(a, "Trigonometry", "")
        r = r.Trim
        ' A blank answer, including a cancelled prompt, just beeps and ends.
        If r = "" Then
            Beep()
            Exit Sub
        End If
        If Not IsNumeric(r) Then
            MessageBox.Show("Incorrect value.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Zero and negative values are refused here, even though the functions below accept them.
        If Val(r) <= 0 Then
            MessageBox.Show("The value must not be zero or negative.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Dim res As String = ""
        ' Each function sits in its own Try, so a failure in one still lets the others be listed.
        ' Asin and Acos return NaN rather than throw for values above 1.
        Try
            res = "sin = " & vbTab & Math.Sin(CDbl(r)) & vbCrLf
        Catch ex As Exception
        End Try
        Try
            res &= "cos = " & vbTab & Math.Cos(CDbl(r)) & vbCrLf
        Catch ex As Exception
        End Try
        Try
            res &= "tan = " & vbTab & Math.Tan(CDbl(r)) & vbCrLf
        Catch ex As Exception
        End Try
        Try
            res &= "asin = " & vbTab & Math.Asin(CDbl(r)) & vbCrLf
        Catch ex As Exception
        End Try
        Try
            res &= "acos = " & vbTab & Math.Acos(CDbl(r)) & vbCrLf
        Catch ex As Exception
        End Try
        Try
            res &= "atan = " & vbTab & Math.Atan(CDbl(r)) & vbCrLf
        Catch ex As Exception
        End Try
        MessageBox.Show(res, "Result", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
    End Sub
    ''' <summary>
    ''' Finds the side opposite an obtuse angle by searching over a trial length until two derived
    ''' lengths agree. It returns that side rounded to three decimals, or 0 when 51 passes do not
    ''' converge or any step throws. The triangle handler treats 0 as incompatible data.
    ''' </summary>
    Public Function calcsuperangle(ByVal angle As Double, ByVal sideA As Double, ByVal sideB As Double) As Double
        Dim thisa As Double = 0
        Dim ca As Double
        Dim longside As Double = 0
        Dim shortside As Double = 0
        Dim height As Double
        Dim diffheight As Double
        Dim angle_b As Double = 0
        Dim angle_a As Double
        Dim angle_b_b As Double
        Dim angle_c_b As Double
        Dim overlap As Double
        Dim hypotenuse As Double
        Dim diviser As Double
        Dim i As Integer

        ' Sorting the two given sides makes the search independent of their entry order.
        If sideA > sideB Then
            longside = sideA
            shortside = sideB
        Else
            longside = sideB
            shortside = sideA
        End If
        ' Scaling by 100 makes the 0.01 match tolerance equal to 0.0001 in the caller's units. The
        ' result is divided back by 100.
        longside = longside * 100
        shortside = shortside * 100

        angle_a = 0
        angle_b_b = 0
        height = 0
        ' The first trial value and first step are one twentieth of the scaled long side, but at
        ' least 1. For sides 150 and 180 this gives 18000/20 = 900.
        diviser = Math.Max(1, longside / 20)
        ca = longside
        angle_b = 0
        diffheight = 0
        overlap = diviser

        Try

            Dim calc As Double = 0
            ' Each pass builds a candidate triangle from ca and the short side. It compares the
            ' resulting hypotenuse with the trial value diviser, then moves diviser and recomputes
            ' ca.
            For i = 0 To 50
                ' When ca is shorter than the short side, Sqrt returns NaN instead of throwing,
                ' and every later value in the pass is NaN.
                angle_a = Math.Sqrt((ca ^ 2) - (shortside ^ 2)) 'opposite AB
                ' The angle's excess over 90° splits angle_a into a part along the base (boverlap)
                ' and a height (hheight).
                angle_b_b = (angle - 90) / 180 * Math.PI 'angle W
                Dim boverlap As Double = Math.Cos(angle_b_b) * angle_a
                Dim hheight As Double = Math.Sin(angle_b_b) * angle_a

                angle_c_b = Math.Sqrt((shortside) ^ 2 + (angle_a) ^ 2) 'SC
                angle_b_b = Math.Acos(angle_a / angle_c_b) 'angle Y
                angle_b = 90 - angle_b_b * 180 / Math.PI

                angle_b = 180 - angle - angle_b 'angle B
                angle_b_b = angle_b / 180 * Math.PI 'angle b
                hypotenuse = (hheight / Math.Sin(angle_b_b))
                hypotenuse = Math.Abs(hypotenuse)
                Dim toalen As Double = Math.Sqrt((hypotenuse) ^ 2 - (hheight) ^ 2)

                ' A pass succeeds when hypotenuse matches diviser to within 0.01. The result is
                ' then scaled back by 100 and rounded to three decimals.
                diffheight = hypotenuse - diviser
                If Math.Abs(diffheight) < 0.01 Then
                    thisa = (toalen + boverlap) / 100
                    thisa = Math.Round(thisa, 3)
                    calcsuperangle = thisa
                    Exit Function
                End If

                ' The step is halved only when hypotenuse is not above diviser. diviser then
                ' moves one step towards hypotenuse, so the search narrows like a bisection.
                If (hypotenuse) / diviser > 1 Then
                Else
                    overlap = overlap / 2
                End If
                If diviser > hypotenuse Then
                    diviser = diviser - overlap
                Else
                    diviser = diviser + overlap
                End If
                ' The next pass tries a long side shortened by the current trial value.
                ca = longside - diviser
            Next
        Catch Excep As Exception
            calcsuperangle = 0
            Exit Function
        End Try
        ' Reached only after all 51 passes fail to converge.
        calcsuperangle = 0
    End Function

    Private Sub ButtonSinCosTan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSinCosTan.Click
        domath()
    End Sub
#End Region
    ''' <summary>
    ''' One-shot timer: it stops itself and then opens the second context menu 400 by 300 pixels
    ''' from the form's client origin. PointToScreen converts that origin to screen coordinates, as
    ''' Show expects.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Dim origin As Point = Me.PointToScreen(New Point(0, 0))
        ContextMenuStrip2.Show(New Point(origin.X + 400, origin.Y + 300))
    End Sub

    ''' <summary>
    ''' Same pattern as Timer1_Tick, opening the first context menu.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Stop()
        Dim origin As Point = Me.PointToScreen(New Point(0, 0))
        ContextMenuStrip1.Show(New Point(origin.X + 400, origin.Y + 300))

    End Sub

    ''' <summary>
    ''' Resets the entry text and the shared entry and calculation mode fields, then returns focus
    ''' so typing can continue.
    ''' </summary>
    Private Sub ButtonClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClr.Click
        TextBoxAmount.Text = ""
        entrymode = False
        TextBoxAmount.Focus()
        calcmode = ""
    End Sub

    ''' <summary>
    ''' The decimal menu items differ only in the dec value they set before calling action(24). That
    ''' field is what tells their choices apart.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        dec = 0
        action(24)
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        dec = 1
        action(24)

    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        dec = 2
        action(24)


    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        dec = 3
        action(24)
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        dec = 4
        action(24)
    End Sub

    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        dec = 5
        action(24)
    End Sub

    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        dec = 6
        action(24)

    End Sub

    ''' <summary>
    ''' The power items use the same pattern, setting pow from 3 to 8 before calling action(22).
    ''' </summary>
    Private Sub Power3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Power3ToolStripMenuItem.Click
        pow = 3
        action(22)
    End Sub

    Private Sub Power4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Power4ToolStripMenuItem.Click
        pow = 4
        action(22)
    End Sub

    Private Sub Power5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Power5ToolStripMenuItem.Click
        pow = 5
        action(22)
    End Sub

    Private Sub Power6ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Power6ToolStripMenuItem.Click
        pow = 6
        action(22)
    End Sub

    Private Sub Power7ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Power7ToolStripMenuItem.Click
        pow = 7
        action(22)
    End Sub

    Private Sub Power8ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Power8ToolStripMenuItem.Click
        pow = 8
        action(22)
    End Sub

    ''' <summary>
    ''' The function items set trig to a name string before the shared action(25) call.
    ''' </summary>
    Private Sub SinToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SinToolStripMenuItem.Click
        trig = "sin"
        action(25)
    End Sub

    Private Sub CosToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CosToolStripMenuItem.Click
        trig = "cos"
        action(25)
    End Sub

    Private Sub TanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TanToolStripMenuItem.Click
        trig = "tan"
        action(25)

    End Sub

    Private Sub LogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogToolStripMenuItem.Click
        trig = "log"
        action(25)
    End Sub

    Private Sub PiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PiToolStripMenuItem.Click
        ' Rounding to five decimals puts 3.14159 into the amount box.
        TextBoxAmount.Text = CStr(Math.Round(Math.PI, 5))
    End Sub

    ''' <summary>
    ''' Opens a web address by starting it as a process, so the shell's default handler opens it.
    ''' Close releases only the Process component, and a failure just beeps.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim p As New Process
            p.StartInfo.FileName = "http://www.calcvendor.example"
            p.Start()
            p.Close()
        Catch Excep As Exception
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' All edit menu items act on tb, the text box last clicked.
    ''' </summary>
    Private Sub UndoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem2.Click
        Try
            If tb.CanUndo Then
                tb.Undo()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selection, with False so the clipboard data is not kept after the program exits.
    ''' It then rebuilds the text without the selected span and puts the caret where the span began.
    ''' </summary>
    Private Sub CutToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        Try
            If Not tb.SelectedText = "" Then
                Dim s As String = tb.SelectedText
                Clipboard.SetDataObject(s, False)
                Dim start, lengt As Integer

                start = tb.SelectionStart
                lengt = tb.SelectionLength
                tb.Text = tb.Text.Substring(0, start) & tb.Text.Substring(start + lengt)
                tb.SelectionStart = start

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        Try
            If Not tb.SelectedText = "" Then
                Dim s As String = tb.SelectedText
                Clipboard.SetDataObject(s, False)
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click
        Try
            ' Only numeric clipboard text is inserted. It goes in at the selection start without
            ' removing any selected text, and the caret moves to just after the insert.
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
                Dim s As String = CStr(Clipboard.GetDataObject().GetData(DataFormats.Text))
                Dim l As Integer = tb.SelectionStart
                If IsNumeric(s) Then
                    tb.Text = tb.Text.Substring(0, l) & s & tb.Text.Substring(l)
                    tb.SelectionStart = l + s.Length
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Joins every paper-tape line, each ending in CRLF, and copies it with True so it stays on the
    ''' clipboard after exit. An empty tape copies nothing.
    ''' </summary>
    Private Sub LinkLabelCopy_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelCopy.LinkClicked
        Try
            Dim s As String = ""
            Dim t As Integer
            If ListBoxPaperTape.Items.Count > 0 Then
                For t = 0 To ListBoxPaperTape.Items.Count - 1
                    s = s & ListBoxPaperTape.Items(t) & vbCrLf
                Next
                Clipboard.SetDataObject(s, True)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies data_array as tab-separated pairs, one row per line, up to the last row with any
    ''' content.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        '	Copy to clipboard
        Try
            Dim s As String = ""
            ' Processes pending window messages before the array is read.
            System.Windows.Forms.Application.DoEvents()
            Dim i As Integer
            Dim t As Integer = 0
            ' Scans down from one below the upper bound for the last row with a non-empty cell. If
            ' none is found, t stays 0 and row 0 is still copied.
            For i = data_array.GetUpperBound(0) - 1 To 0 Step -1
                If data_array(i, 0) <> "" Or data_array(i, 1) <> "" Then
                    t = i
                    Exit For
                End If
            Next
            For i = 0 To t
                s &= data_array(i, 0) & vbTab & data_array(i, 1) & vbCrLf
            Next
            Clipboard.SetDataObject(s, True)

        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonNrDays_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNrDays.Click
        frmDays.ShowDialog()
    End Sub

    Private Sub ButtonConversions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConversions.Click
        Try
            Dim msg As String
            ' Converts one entered number between metric, imperial and temperature units and shows
            ' every result in one message.
            Dim s As String = InputBox("Enter the value that you wish to be converted.", "Conversion")
            If s.Trim = "" Then Exit Sub
            Dim t As Single
            Try
                t = CSng(s)
            Catch ex As Exception
                MessageBox.Show("Incorrect entry.  The entry must be a number.", "Conversions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' Zero is refused with the same message as non-numeric input.
            If t = 0 Then
                MessageBox.Show("Incorrect entry.  The entry must be a number.", "Conversions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            ' Slots 1 to 20 hold the lines in display order, and slot 0 is not shown. Lengths use
            ' 1–8, weights 9–12, volumes 13–18 and temperatures 19–20, and "0.###" keeps up to
            ' three decimals. Example: 10 inches gives 25.4 centimeters.
            Dim sv(20) As String
            Dim v As Single
            v = CSng(t)
            sv(1) = v & " Inches = " & Format(v * 2.54, "0.###") & " Centimeters"
            sv(5) = v & " Centimeters = " & Format(v / 2.54, "0.###") & " Inches"
            sv(2) = v & " Feet = " & Format(v / 3.28084, "0.###") & " Meters"
            sv(6) = v & " Meters = " & Format(v * 3.28084, "0.###") & " Feet"
            sv(3) = v & " Yards = " & Format(v / 3.28084 * 3, "0.###") & " Meters"
            sv(7) = v & " Meters = " & Format(v * 3.28084 / 3, "0.###") & " Yards"
            sv(4) = v & " Miles = " & Format(v / 0.6213712, "0.###") & " Kilometers"
            sv(8) = v & " Kilometers = " & Format(v * 0.6213712, "0.###") & " Miles"
            sv(9) = v & " Pounds = " & Format(v * 0.45455, "0.###") & " Kilos"
            sv(11) = v & " Kilos = " & Format(v / 0.45455, "0.###") & " Pounds"
            sv(10) = v & " Ounces = " & Format(v * 28.34952, "0.###") & " Grams"
            sv(12) = v & " Grams = " & Format(v / 28.34952, "0.###") & " Ounces"
            sv(13) = v & " Liters = " & Format(v * 1.056688, "0.###") & " Quarts"
            sv(16) = v & " Quarts = " & Format(v / 1.056688, "0.###") & " Liters"
            sv(14) = v & " Liters = " & Format(v * 2.113376, "0.###") & " Pints"
            sv(17) = v & " Pints = " & Format(v / 2.113376, "0.###") & " Liters"
            sv(15) = v & " Liters = " & Format(v / 3.785412, "0.###") & " Gallons"
            sv(18) = v & " Gallons = " & Format(v * 3.785412, "0.###") & " Liters"
            ' Example: 212 Fahrenheit gives (180/9)·5 = 100 Centigrade.
            sv(19) = v & " Fahrenheit = " & Format(((v - 32) / 9) * 5, "0.###") & " Centigrade"
            sv(20) = v & " Centigrade = " & Format(((v * 9) / 5) + 32, "0.###") & " Fahrenheit"
            msg = "The converted values are:" & vbCrLf
            For i As Integer = 1 To 20
                msg = msg & vbCrLf & sv(i)
                ' A blank line after items 8, 12 and 18 separates the length, weight, volume and
                ' temperature groups.
                If i = 8 Or i = 12 Or i = 18 Then msg = msg & vbCrLf
            Next
            MessageBox.Show(msg, "Conversions", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ButtonGeom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGeom.Click
        domath()
    End Sub

    Private Sub ComboBoxCompounding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompounding.SelectedIndexChanged
        ' Only the fourth compounding choice, index 3, uses the year-days selection, so the other
        ' choices disable it.
        If ComboBoxCompounding.SelectedIndex = 3 Then
            ComboBoxYearDays.Enabled = True
        Else
            ComboBoxYearDays.Enabled = False
        End If
        ' Changing either compounding setting clears the earlier result so no stale value stays on
        ' screen.
        TextBoxResult2.Text = ""
        TextBoxResult2.Text = ""
    End Sub

    Private Sub ComboBoxYearDays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxYearDays.SelectedIndexChanged
        TextBoxResult2.Text = ""
    End Sub

    ''' <summary>
    ''' These Click handlers record the clicked box as tb, the target of the undo, cut, copy and
    ''' paste menu items.
    ''' </summary>
    Private Sub TextBoxRadius_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxRadius.Click
        tb = TextBoxRadius
    End Sub

    Private Sub TextBoxCircumference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxCircumference.Click

        tb = TextBoxCircumference
    End Sub

    Private Sub TextBoxArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxArea.Click

        tb = TextBoxArea
    End Sub

    Private Sub TextBoxAngle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxAngle.Click

        tb = TextBoxAngle
    End Sub

    Private Sub TextBoxWidth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxWidth.Click
        tb = TextBoxWidth
    End Sub

    Private Sub TextBoxHeight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxHeight.Click
        tb = TextBoxHeight
    End Sub

    Private Sub TextBoxApothem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxApothem.Click
        tb = TextBoxApothem
    End Sub

End Class
