' Builds a calculator keypad when the form loads and sends every key press through two shared
' mouse handlers. It also keeps the running total and three memory boxes. Form1_Load creates 26
' PictureBox keys in the array b, lays them out on a 46-pixel grid inside Panel1, attaches
' Key_MouseDown and Key_MouseUp to each, and fills the combo boxes and tooltips. A key's index in
' b is its only identity: Key_MouseDown frames the key and starts a hold timer for keys 22 and 24,
' and Key_MouseUp removes the frame, stops both timers, and either opens a context menu or passes
' the index to action. minicalc folds the entry in TextBoxAmount into amount_total according to
' calcmode, writes each step to ListBoxPaperTape, then clears calcmode and the entry, while the
' memory and apply buttons copy values between TextBoxAmount and the memory boxes.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' With KeyPreview on, the form's own key events fire before those of the focused control,
        ' such as TextBoxAmount.
        KeyPreview = True
        Dim keyColor As Color
        ' Every key shares this opaque dark grey background.
        keyColor = Color.FromArgb(255, 77, 77, 77)
        ' buttonWidth is the grid pitch and each key is drawn 2 pixels smaller, which leaves a
        ' 2-pixel gap. A key in column c and row r sits at (leftMargin + 46*c, topMargin + 46*r),
        ' so key 5 in column 1, row 2 lands at (52, 98).
        Dim buttonWidth As Integer = 46
        Dim topMargin, leftMargin As Integer
        leftMargin = 6
        topMargin = 6
        PanelData.Width = 140
        ' The scroll bar's Left is set 20 pixels less than PanelData's width, which is 120.
        VScrollBar1.Left = PanelData.Width - 20
        VScrollBar1.Height = 200
        VScrollBar1.Maximum = 200 'sets maximum of scrollbar
        ' b must hold indexes 0 to 25, because the loop writes every one of them.
        For i = 0 To 25
            b(i) = New PictureBox
            ' Normal draws the image unscaled from the top-left corner; only key 17 overrides this
            ' with CenterImage.
            b(i).SizeMode = PictureBoxSizeMode.Normal

            '---------------change colour
            b(i).BackColor = keyColor

            '-----------place various buttons-------------
            Select Case i
                ' Keys 0 to 9 take image i and fill columns 0 to 2: keys 7 to 9 in row 1, 4 to 6
                ' in row 2, 1 to 3 in row 3, and key 0 in row 4, column 0. The other keys pick
                ' images by explicit index, and the highest is 26, so ImageList2 needs at least 27
                ' images or Item throws.
                Case 0
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + buttonWidth * 4
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 1
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + buttonWidth * 3
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 2
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + buttonWidth * 3
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 3
                    b(i).Left = leftMargin + buttonWidth * 2
                    b(i).Top = topMargin + buttonWidth * 3
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 4
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + buttonWidth * 2
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 5
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + buttonWidth * 2
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 6
                    b(i).Left = leftMargin + buttonWidth * 2
                    b(i).Top = topMargin + buttonWidth * 2
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 7
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + buttonWidth
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 8
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + buttonWidth
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 9
                    b(i).Left = leftMargin + buttonWidth * 2
                    b(i).Top = topMargin + buttonWidth
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                ' Keys 10, 19 and 11 fill row 0 across columns 0 to 2. Column 3 holds keys 13, 12,
                ' 14, 15 and 16 from top to bottom, column 4 holds keys 20 to 24, and keys 25 and
                ' 18 complete row 4.
                Case 10
                    b(i).Left = leftMargin
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(16)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 11
                    b(i).Left = leftMargin + buttonWidth * 2
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(18)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 12
                    b(i).Left = leftMargin + buttonWidth * 3
                    b(i).Top = topMargin + buttonWidth * 1
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(21)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 13
                    b(i).Left = leftMargin + buttonWidth * 3
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(11)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 14
                    b(i).Left = leftMargin + buttonWidth * 3
                    b(i).Top = topMargin + buttonWidth * 2
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(12)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 15
                    b(i).Left = leftMargin + buttonWidth * 3
                    b(i).Top = topMargin + buttonWidth * 3
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(14)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 16
                    b(i).Left = leftMargin + buttonWidth * 3
                    b(i).Top = topMargin + buttonWidth * 4
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(13)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 17
                    ' Key 17 is the only key in column 5 and spans all five rows: its height is
                    ' 46*5 - 2 = 228, with its image centred in that tall face.
                    b(i).Left = leftMargin + buttonWidth * 5
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth * 5 - 2
                    b(i).Image = ImageList2.Images.Item(15)
                    b(i).SizeMode = PictureBoxSizeMode.CenterImage
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 18
                    b(i).Left = leftMargin + buttonWidth * 2
                    b(i).Top = topMargin + buttonWidth * 4
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(10)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 19
                    b(i).Left = leftMargin + buttonWidth * 1
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(17)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 20
                    b(i).Left = leftMargin + buttonWidth * 4
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(22)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 21
                    b(i).Left = leftMargin + buttonWidth * 4
                    b(i).Top = topMargin + buttonWidth
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(23)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 22
                    b(i).Left = leftMargin + buttonWidth * 4
                    b(i).Top = topMargin + buttonWidth * 2
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(19)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 23
                    b(i).Left = leftMargin + buttonWidth * 4
                    b(i).Top = topMargin + buttonWidth * 3
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(24)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 24
                    b(i).Left = leftMargin + buttonWidth * 4
                    b(i).Top = topMargin + buttonWidth * 4
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(20)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 25
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + buttonWidth * 4
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = ImageList2.Images.Item(26)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                    ' Key 25 is laid out and visible but disabled, and a disabled control gets no
                    ' mouse events, so neither shared handler runs for it.
                    b(25).Enabled = False
            End Select

            'in this way multiple buttons can be serviced by one routine
            AddHandler b(i).MouseUp, AddressOf Key_MouseUp
            AddHandler b(i).MouseDown, AddressOf Key_MouseDown
        Next
        ' The panel is six pitches wide plus both margins, less the trailing 2-pixel gap: 46*6 + 6
        ' + 6 - 2 = 286. Its height is 46*5 + 12 - 2 = 240.
        Panel1.Width = buttonWidth * 6 + leftMargin + leftMargin - 2
        Panel1.Height = buttonWidth * 5 + 2 * topMargin - 2

        ' The rollback button sits 4 pixels under the paper tape, and the copy link sits 10 pixels
        ' below the button's top.
        ButtonRollback.Top = ListBoxPaperTape.Top + ListBoxPaperTape.Height + 4
        LinkLabelCopy.Top = ButtonRollback.Top + 10


        ' Index order here is 0 monthly, 1 quarterly, 2 annually, 3 daily. ComboBoxCompounding1
        ' repeats the same order, so both lists share indexes.
        ComboBoxCompounding.Items.Add("Compounded monthly")
        ComboBoxCompounding.Items.Add("Compounded quarterly")
        ComboBoxCompounding.Items.Add("Compounded annually")
        ComboBoxCompounding.Items.Add("Compounded daily")
        ComboBoxCompounding.SelectedIndex = 0

        ' Indexes are 0 for 365, 1 for 360 and 2 for 366, so a selected index is not a day count.
        ComboBoxYearDays.Items.Add("365 days in year")
        ComboBoxYearDays.Items.Add("360 days in year")
        ComboBoxYearDays.Items.Add("366 days in year")
        ComboBoxYearDays.SelectedIndex = 0

        ComboBoxCompounding1.Items.Add("Compounded monthly")
        ComboBoxCompounding1.Items.Add("Compounded quarterly")
        ComboBoxCompounding1.Items.Add("Compounded annually")
        ComboBoxCompounding1.Items.Add("Compounded daily")
        ComboBoxCompounding1.SelectedIndex = 0

        ComboBoxYearDays1.Items.Add("365 days in year")
        ComboBoxYearDays1.Items.Add("360 days in year")
        ComboBoxYearDays1.Items.Add("366 days in year")
        ComboBoxYearDays1.SelectedIndex = 0

        ' Index 0 is arrears and index 1 is advance.
        ComboBoxDue.Items.Add("Due in arrears")
        ComboBoxDue.Items.Add("Due in advance")
        ComboBoxDue.SelectedIndex = 0

        ' Only keys 20 to 24 get tooltips. The texts for 22 and 24 describe the right-click menus
        ' that Key_MouseUp opens.
        Dim myToolTip As New ToolTip()
        myToolTip.SetToolTip(b(20), "Invert current value")
        myToolTip.SetToolTip(b(21), "Calculate square root")
        myToolTip.SetToolTip(b(22), "Calculate power of 2." & vbNewLine & "Right-click to enter other exponent.")
        myToolTip.SetToolTip(b(23), "Geometric options")
        myToolTip.SetToolTip(b(24), "Round to the nearest 2 decimals." + vbNewLine + "Right-click to enter decimal points.")


        Me.Left = 0 'place the form on left side of screen
        Me.Top = 80 'place the form near the top of screen

    End Sub

    'each button can have its own code or
    'one code can service multiple buttons
    Private Sub Key_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' IndexOf compares by reference. Only keys in b carry this handler, so num is 0 to 25.
        Dim num = Array.IndexOf(b, sender)
        ' The form caption shows the index of the key just released.
        Me.Text = CStr(num)
        ' dec and pow are reset on every release, including the right-clicks that only open a
        ' menu, so any other value lasts only until the next key release.
        dec = 2 'set default decimals for rounding
        pow = 2 'set default power 2
        ' These calls pair with the Start calls in Key_MouseDown. A release within 600 ms stops
        ' the timer before its interval elapses, so its Tick never fires.
        Timer1.Stop() 'disable auto roundings
        Timer2.Stop()
        'remove frame border when button is released 
        b(num).BorderStyle = BorderStyle.None
        ' Only a right-click on key 22 or 24 opens a menu. A right-click on any other key falls
        ' through to action, just like a left click.
        If e.Button = MouseButtons.Right Then 'if the right mouse button was pressed
            If num = 22 Then 'set power
                Dim screenPoint As New Point
                screenPoint = Me.PointToScreen(New Point(0, 0))
                ' Each menu opens at a fixed offset of 400 by 300 pixels from the form's client
                ' origin, converted to screen coordinates, rather than at the mouse pointer.
                ContextMenuStrip2.Show(New Point(screenPoint.X + 400, screenPoint.Y + 300))
                Exit Sub
            ElseIf num = 24 Then 'round
                Dim screenPoint As New Point
                screenPoint = Me.PointToScreen(New Point(0, 0))
                ContextMenuStrip1.Show(New Point(screenPoint.X + 400, screenPoint.Y + 300))
                Exit Sub
            End If
        Else
            ' Any non-right button on key 23, including the middle button, opens the geometry menu
            ' and skips action. A right-click on key 23 goes on to action(23).
            If num = 23 Then 'call up geometry options menu
                Dim screenPoint As New Point
                screenPoint = Me.PointToScreen(New Point(0, 0))
                ContextMenuStrip3.Show(New Point(screenPoint.X + 400, screenPoint.Y + 300))
                Exit Sub
            End If
        End If
        ' Focus returns to the entry box first. DoEvents then lets pending messages, such as the
        ' repaint that removes the border, run before action does its work.
        TextBoxAmount.Focus()
        System.Windows.Forms.Application.DoEvents()
        action(num)

    End Sub

    'frame the button face with a black box line while the mouse button is pressed
    Private Sub Key_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim num = Array.IndexOf(b, sender)
        ' The frame stays until Key_MouseUp sets BorderStyle back to None.
        b(num).BorderStyle = BorderStyle.FixedSingle
        ' Only keys 22 and 24 start a hold timer, each with a 600 ms interval.
        If num = 22 Then
            Timer1.Interval = 600
            Timer1.Start() 'if pressing button 23 for more than 0.6 seconds, this will switch to auto-cycle power
        End If
        If num = 24 Then
            Timer2.Interval = 600
            Timer2.Start() 'if pressing button 25 for more than 0.6 seconds, this will switch to auto-round nearest 2cents
        End If

    End Sub

    ''' <summary>
    ''' minicalc applies the pending calcmode to amount_total using the number in TextBoxAmount.
    ''' Each applied step writes an operation line and an "= total" line to the tape, then clears
    ''' the entry and calcmode. When it exits early or hits an error, calcmode and the entry stay as
    ''' they were.
    ''' </summary>
    Sub minicalc()
        ' A zero or empty entry only gets through for "invert". With "add" or "deduct" it passes
        ' this first test, then exits at the second. With another mode and a zero total, the mode
        ' becomes "add" and it still exits. With another mode and a non-zero total, such as
        ' "multiply" with a total of 5, it exits at once and keeps the mode.
        If Val(TextBoxAmount.Text) = 0 Then
            If calcmode = "add" Or calcmode = "deduct" Or calcmode = "invert" Then
                'no action necessary
            ElseIf amount_total = 0 Then
                calcmode = "add"
            Else
                TextBoxAmount.Focus()
                Exit Sub
            End If
            If calcmode <> "invert" Then
                TextBoxAmount.Focus()
                Exit Sub
            End If
        End If
        ' An empty calcmode, as left after each finished step, is treated as addition.
        If calcmode = "" Then calcmode = "add"
        Try
            ' Val reads only the leading digits, while CSng needs the whole text. So "12abc"
            ' passes the Val test above but throws here, and the Catch shows the message while
            ' leaving calcmode and the entry untouched.
            If (calcmode = "invert") OrElse CSng(TextBoxAmount.Text) <> 0 Then
                Select Case calcmode
                    Case "multiply"
                        ' With a zero total, "multiply", "percent", "divide" and "invert" clear
                        ' the mode and exit without changing the total, the tape or the entry.
                        If amount_total = 0 Then
                            calcmode = ""
                            Exit Sub
                        End If
                        amount_total = amount_total * CDbl(TextBoxAmount.Text)
                        reformatamount(amount_total)
                        ListBoxPaperTape.Items.Add("x" + TextBoxAmount.Text)
                    Case "percent"
                        If amount_total = 0 Then
                            calcmode = ""
                            Exit Sub
                        End If
                        ' The entry is treated as a percentage of the total: a total of 200 with
                        ' entry 15 becomes 30, and the tape shows "15%".
                        amount_total = amount_total * CDbl(TextBoxAmount.Text) / 100
                        reformatamount(amount_total)
                        ListBoxPaperTape.Items.Add(TextBoxAmount.Text + "%")
                    Case "divide"
                        If amount_total = 0 Then
                            calcmode = ""
                            Exit Sub
                        End If
                        ' The CSng check above keeps a zero entry out of this branch, because only
                        ' "invert" passes with a zero entry.
                        amount_total = amount_total / CDbl(TextBoxAmount.Text)
                        reformatamount(amount_total)
                        ListBoxPaperTape.Items.Add(Chr(247) + TextBoxAmount.Text)
                    Case "deduct"
                        amount_total = amount_total - CDbl(TextBoxAmount.Text)
                        reformatamount(amount_total)
                        ListBoxPaperTape.Items.Add("-" + TextBoxAmount.Text)
                    Case "add"
                        amount_total = amount_total + CDbl(TextBoxAmount.Text)
                        reformatamount(amount_total)
                        ListBoxPaperTape.Items.Add("+" + TextBoxAmount.Text)
                    Case "invert"
                        If amount_total = 0 Then
                            calcmode = ""
                            Exit Sub
                        End If
                        ' Invert ignores the entry except as a tape label, which may be empty. A
                        ' total of 12.5 becomes -12.5.
                        amount_total = -amount_total
                        reformatamount(amount_total)
                        ListBoxPaperTape.Items.Add("neg" + TextBoxAmount.Text)
                End Select
                ' Selecting the last tape line scrolls it into view, and each applied step enables
                ' rollback.
                ListBoxPaperTape.Items.Add("= " & amount_total)
                ListBoxPaperTape.SelectedIndex = ListBoxPaperTape.Items.Count - 1
                ButtonRollback.Enabled = True
            End If
            ' After a step, the entry is cleared, entrymode is set to True and calcmode is reset,
            ' so the next key press starts fresh.
            TextBoxAmount.Text = ""
            entrymode = True
            TextBoxAmount.Focus()
            calcmode = ""
        Catch ex As Exception
            ' The error text goes to a message box instead of propagating to the click handler
            ' that called this method.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    'applies amount (but not memory total) to box
    Private Sub ButtonApply1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApply1.Click
        ' These buttons set entrymode to False, the opposite of what minicalc sets after a step,
        ' and copy the memory text into the entry exactly as it stands.
        entrymode = False
        TextBoxAmount.Text = TextBoxMemory1.Text
    End Sub

    Private Sub ButtonApply2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApply2.Click
        entrymode = False
        TextBoxAmount.Text = TextBoxMemory2.Text
    End Sub

    Private Sub ButtonApply3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonApply3.Click
        entrymode = False
        TextBoxAmount.Text = TextBoxMemory3.Text
    End Sub

    'memory
    Private Sub ButtonMemory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMemory.Click
        Dim value As Double
        ' The entry takes priority, then the total, then zero. Val decides which one to use, and an
        ' entry that CDbl cannot parse, such as "12abc", falls through to the total.
        If Val(TextBoxAmount.Text) <> 0 AndAlso IsNumeric(TextBoxAmount.Text) Then
            value = CDbl(TextBoxAmount.Text)
        ElseIf Val(TextBoxTotal.Text) <> 0 Then
            value = CDbl(TextBoxTotal.Text)
        Else
            value = 0
        End If
        ' CStr formats the Double using the current culture, so entry "" with total "150" stores
        ' "150".
        TextBoxMemory1.Text = CStr(value)
        entrymode = False
        TextBoxAmount.Focus()
    End Sub
    ''' <summary>
    ''' This uses the same selection as ButtonMemory_Click but writes to the second memory box.
    ''' </summary>
    Private Sub ButtonMemory2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMemory2.Click
        Dim value As Double
        If Val(TextBoxAmount.Text) <> 0 AndAlso IsNumeric(TextBoxAmount.Text) Then
            value = CDbl(TextBoxAmount.Text)
        ElseIf Val(TextBoxTotal.Text) <> 0 Then
            value = CDbl(TextBoxTotal.Text)
        Else
            value = 0
        End If
        TextBoxMemory2.Text = CStr(value)
        entrymode = False
        TextBoxAmount.Focus()
    End Sub

    ''' <summary>
    ''' This uses the same selection again, written to the third memory box. An entry of "0" with an
    ''' empty total stores "0".
    ''' </summary>
    Private Sub ButtonMemory3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMemory3.Click
        Dim value As Double
        If Val(TextBoxAmount.Text) <> 0 AndAlso IsNumeric(TextBoxAmount.Text) Then
            value = CDbl(TextBoxAmount.Text)
        ElseIf Val(TextBoxTotal.Text) <> 0 Then
            value = CDbl(TextBoxTotal.Text)
        Else
            value = 0
        End If
        TextBoxMemory3.Text = CStr(value)
        entrymode = False
        TextBoxAmount.Focus()

    End Sub

End Class
