' Runs a keypad calculator and a time-value-of-money solver on one form, and builds the other
' tabs' controls the first time each tab is shown. Key handlers and the keypad send small integer
' codes to action, which edits TextBoxAmount, updates the shared amount_total, entrymode, calcmode
' and lastoperation, and passes operators to minicalc. Each change to the total is written to
' ListBoxPaperTape as an operation line followed by an "= total" line, and ButtonRollback depends
' on that pairing to step back. The five solve buttons call calc, which turns Field0 to Field4 and
' the compounding and due-date combos into arguments for the Visual Basic Rate, PV, FV, NPer and
' Pmt functions.
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Codes below 10 are digits typed into the entry. Codes 10 and up are commands: 12 to 16
    ''' choose an operator, 17 is enter, and the rest act on the entry text or on the running total.
    ''' </summary>
    Public Sub action(ByVal v As Integer)

        If v < 10 Then
            ' When entrymode is False, the first digit replaces whatever is in the box, for
            ' example a result left by a command. Setting entrymode makes the next digits append.
            If entrymode = False Then
                TextBoxAmount.Text = v
                entrymode = True
            Else
                ' A lone "0" is replaced rather than extended, so "0" followed by 5 gives "5", not
                ' "05".
                If TextBoxAmount.Text = "0" Then
                    TextBoxAmount.Text = v
                Else
                    TextBoxAmount.Text = TextBoxAmount.Text & v
                End If
            End If
            TextBoxAmount.Focus()
            ' Moves the caret to the end so typed characters keep landing after the digits already
            ' entered.
            TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
        Else
            Select Case v
                Case 10
                    ' Clears everything and puts the state back to a fresh add: zero total, empty
                    ' tape, calcmode "add" and lastoperation 16, the same code that the add
                    ' operator stores.
                    TextBoxAmount.Text = ""
                    amount_total = 0
                    reformatamount(amount_total)
                    entrymode = True
                    calcmode = "add"
                    ListBoxPaperTape.Items.Clear()

                    lastoperation = 16
                    TextBoxAmount.Focus()
                Case 11 'backspace
                    ' Guards against empty text, where Substring(0, -1) would throw.
                    If TextBoxAmount.Text.Length > 0 Then
                        TextBoxAmount.Text = TextBoxAmount.Text.Substring(0, TextBoxAmount.Text.Length - 1)

                    End If
                    If Me.ActiveControl Is TextBoxAmount Then
                        TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                    End If
                    TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                    TextBoxAmount.Focus()

                Case 12
                    ' For each operator, calcmode is set before minicalc runs, and lastoperation
                    ' is updated only after it. During that call, lastoperation therefore still
                    ' holds the previous operator's code.
                    calcmode = "percent"
                    minicalc()
                    lastoperation = 12
                Case 13
                    calcmode = "multiply"
                    minicalc()
                    lastoperation = 13
                Case 14
                    calcmode = "divide"
                    minicalc()
                    lastoperation = 14
                Case 15
                    calcmode = "deduct"
                    minicalc()
                    lastoperation = 15
                Case 16
                    calcmode = "add"
                    minicalc()
                    lastoperation = 16
                Case 17 'enter
                    ' Enter calls minicalc without touching calcmode or lastoperation.
                    minicalc()

                Case 18  ' decimal
                    If entrymode Then
                        ' Appends the separator only while typing and only if the entry has none
                        ' yet. "3.5" therefore stays "3.5" when the decimal key is pressed again.
                        If TextBoxAmount.Text.IndexOf(decsep) <> -1 Then
                        Else

                            TextBoxAmount.Text += decsep
                        End If
                    End If
                    TextBoxAmount.Focus()
                    TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                Case 19 ' clear
                    ' Clears only the entry, not the total or the tape. With entrymode False, the
                    ' next digit starts a new entry.
                    TextBoxAmount.Text = ""
                    entrymode = False
                    TextBoxAmount.Focus()
                Case 20  ' negate
                    ' A numeric entry is negated as text, so "12" becomes "-12". An empty or
                    ' non-numeric entry makes the key reverse the running total instead and log it
                    ' on the tape.
                    If IsNumeric(Me.TextBoxAmount.Text) Then
                        Me.TextBoxAmount.Text = -Me.TextBoxAmount.Text
                    Else
                        ' ±
                        If CSng(TextBoxTotal.Text) <> 0 Then
                            amount_total = -amount_total
                            reformatamount(amount_total)
                            ListBoxPaperTape.Items.Add("reverse")
                            ListBoxPaperTape.Items.Add("= " & TextBoxTotal.Text)
                            ' Selecting the last tape line keeps the newest result in view.
                            ListBoxPaperTape.SelectedIndex = ListBoxPaperTape.Items.Count - 1
                            ButtonRollback.Enabled = True
                        End If
                    End If

                    TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                    TextBoxAmount.Focus()
                Case 21  ' sqrt
                    ' Same pattern as negate: a numeric entry is square-rooted in place, otherwise
                    ' the total is. Math.Sqrt returns NaN for a negative number instead of
                    ' throwing.
                    If IsNumeric(Me.TextBoxAmount.Text) Then
                        Me.TextBoxAmount.Text = Math.Sqrt(CDbl(Me.TextBoxAmount.Text))
                    Else
                        ' √
                        If IsNumeric(Me.TextBoxTotal.Text) Then
                            amount_total = Math.Sqrt(amount_total)
                            reformatamount(amount_total)
                            ListBoxPaperTape.Items.Add("sqrt")
                            ListBoxPaperTape.Items.Add("= " & TextBoxTotal.Text)
                            ListBoxPaperTape.SelectedIndex = ListBoxPaperTape.Items.Count - 1
                            ButtonRollback.Enabled = True
                        End If
                    End If

                    TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                    TextBoxAmount.Focus()
                Case 22  ' power

                    ' The exponent comes from the pow field, and nothing happens unless it is
                    ' positive. With pow 2, an entry of "3" becomes "9". The Try discards any
                    ' conversion or arithmetic error.
                    If pow > 0 Then
                        Try
                            If IsNumeric(Me.TextBoxAmount.Text) Then
                                Me.TextBoxAmount.Text = Math.Pow(TextBoxAmount.Text, pow)
                            Else
                                ' ^
                                If IsNumeric(Me.TextBoxTotal.Text) Then
                                    amount_total = Math.Pow(amount_total, pow)
                                    reformatamount(amount_total)
                                    ListBoxPaperTape.Items.Add("power of " & pow)
                                    ListBoxPaperTape.Items.Add("= " & TextBoxTotal.Text)
                                    ListBoxPaperTape.SelectedIndex = ListBoxPaperTape.Items.Count - 1
                                    ButtonRollback.Enabled = True
                                End If
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                    TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                    TextBoxAmount.Focus()
                Case 23  'percent

                Case 24  ' round

                    Try
                        ' Unlike the other commands, round checks the total first and only rounds
                        ' the entry when the total is zero. Math.Round with a digit count rounds
                        ' halves to even, so with dec 0 a total of 2.5 becomes 2.
                        If Val(TextBoxTotal.Text) <> 0 Then
                            amount_total = Math.Round(amount_total, dec)
                            reformatamount(amount_total)
                            ListBoxPaperTape.Items.Add("round")
                            ListBoxPaperTape.Items.Add("= " & TextBoxTotal.Text)
                            ListBoxPaperTape.SelectedIndex = ListBoxPaperTape.Items.Count - 1
                            ButtonRollback.Enabled = True
                        Else
                            If Val(TextBoxAmount.Text) <> 0 Then
                                TextBoxAmount.Text = Math.Round(CDbl(Me.TextBoxAmount.Text), dec)

                                TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                    TextBoxAmount.Focus()
                Case 25  ' trig

                    Try
                        ' Val returns 0 for empty or non-numeric text. An entry of "0" or ""
                        ' therefore falls through to the total, and a total of zero leaves
                        ' everything unchanged.
                        If Val(TextBoxAmount.Text) <> 0 Then

                            ' Sin, Cos and Tan take radians, and "log" is base 10, so an entry of
                            ' 100 gives 2. Any other trig value leaves the text unchanged apart
                            ' from the rounding below.
                            If trig = "sin" Then
                                Me.TextBoxAmount.Text = Math.Sin(TextBoxAmount.Text)
                            ElseIf trig = "cos" Then
                                Me.TextBoxAmount.Text = Math.Cos(TextBoxAmount.Text)
                            ElseIf trig = "tan" Then
                                Me.TextBoxAmount.Text = Math.Tan(TextBoxAmount.Text)
                            ElseIf trig = "log" Then
                                Me.TextBoxAmount.Text = Math.Log(TextBoxAmount.Text, 10)
                            End If
                            ' Results are cut to 5 decimals, so sin(1) = 0.8414709848... shows as
                            ' 0.84147.
                            Me.TextBoxAmount.Text = Math.Round(CDbl(TextBoxAmount.Text), 5)
                        Else
                            If Val(TextBoxTotal.Text) <> 0 Then
                                If trig = "sin" Then
                                    amount_total = Math.Sin(amount_total)
                                ElseIf trig = "cos" Then
                                    amount_total = Math.Cos(amount_total)
                                ElseIf trig = "tan" Then
                                    amount_total = Math.Tan(amount_total)
                                ElseIf trig = "log" Then
                                    amount_total = Math.Log(amount_total, 10)
                                End If
                                ' The total gets the same 5-decimal rounding before it is shown
                                ' and logged.
                                amount_total = Math.Round(amount_total, 5)
                                reformatamount(amount_total)
                                ListBoxPaperTape.Items.Add(trig)
                                ListBoxPaperTape.Items.Add("= " & TextBoxTotal.Text)
                                ListBoxPaperTape.SelectedIndex = ListBoxPaperTape.Items.Count - 1
                                ButtonRollback.Enabled = True
                            End If
                        End If
                        TextBoxAmount.SelectionStart = TextBoxAmount.Text.Length

                    Catch ex As Exception
                        ' silently trap trig errors
                    End Try
                    TextBoxAmount.Focus()
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Works only while TabPage1 is selected, and maps typed characters to action codes. A chosen
    ''' value of -1 means the key is ignored here.
    ''' </summary>
    Private Sub Form1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim c As String
        Dim chosen As Integer
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            c = CStr(e.KeyChar)
            chosen = -1
            Select Case c
                ' The Case values are integers compared against the one-character string c, so "0"
                ' to "9" match through Visual Basic's implicit conversion.
                Case (0), (1), (2), (3), (4), (5), (6), (7), (8), (9)

                    If Me.ActiveControl Is TextBoxAmount Then
                        'when numerals are pressed, the textbox must NOT have the focus or the char will be added twice
                    Else
                        chosen = CInt(c)
                    End If
                Case "+" : chosen = 16
                Case "-" : chosen = 15
                ' Three characters all mean divide, and both "*" and "x" mean multiply. "-" always
                ' selects deduct, never a minus sign on the entry.
                Case "/", "\", ":" : chosen = 14
                Case "*", "x" : chosen = 13
                Case "=" : chosen = 17  ' enter
                Case decsep  ' decimal
                    If Me.ActiveControl Is TextBoxAmount Then
                        'when numerals are pressed, the textbox must NOT have the focus or the char will be added twice
                    Else
                        chosen = 18
                    End If
                Case "%" : chosen = 12
            End Select

            If chosen >= 0 Then
                action(chosen)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Backspace, Delete and Enter produce no usable KeyPress characters for the mapping above, so
    ''' they are caught here as key codes and sent as codes 11, 19 and 17.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim v As Integer
        Dim keycode As Integer
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            keycode = e.KeyCode
            If keycode > 0 Then
                Select Case keycode
                    Case Keys.Back : v = 11
                        action(v)
                    Case Keys.Delete : v = 19
                        action(v)
                    Case Keys.Enter : v = 17
                        action(v)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' Undoes the last tape step by dropping its pair of lines and reloading the total from the "=
    ''' total" line now at the bottom. For example, a tape ending "= 10", "sqrt", "= 3.16" is cut
    ''' back to "= 10", and Substring(2) skips the "= " to read back 10.
    ''' </summary>
    Private Sub ButtonRollback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRollback.Click
        Dim LB As ListBox
        Dim temp As String
        Dim lastidx As Integer
        LB = ListBoxPaperTape
        ' With more than 3 lines, at least 2 remain after removing two. The line left at the
        ' bottom must be an "= number" entry, or CDbl throws, since there is no Try here.
        If LB.Items.Count > 3 Then  ' rollback
            lastidx = LB.Items.Count - 1
            LB.Items.RemoveAt(lastidx)  ' remove result
            Application.DoEvents()
            LB.Items.RemoveAt(LB.Items.Count - 1)  ' remove operator
            TextBoxAmount.Text = ""
            temp = LB.Items(LB.Items.Count - 1)

            amount_total = CDbl(temp.Substring(2))  ' get latest total minus symbol
            reformatamount(amount_total)
            If LB.Items.Count > 10 Then
                LB.SelectedIndex = 0
            End If
            LB.SelectedIndex = LB.Items.Count - 1

        Else
            ' With 2 or 3 lines there is no earlier total to return to, so this resets the same
            ' way as action(10) and also disables the button. With 0 or 1 line nothing changes.
            If LB.Items.Count > 1 Then  ' clear all
                LB.Items.Clear()
                TextBoxAmount.Text = ""
                amount_total = 0
                reformatamount(amount_total)
                entrymode = True
                calcmode = "add"
                ButtonRollback.Enabled = False
                lastoperation = 16
            End If
        End If
        TextBoxAmount.Focus()
    End Sub

    ''' <summary>
    ''' Filters characters typed directly into the entry box. Digits pass, and the separator passes
    ''' only if there is none yet.
    ''' </summary>
    Private Sub TextBoxAmount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxAmount.KeyPress
        Dim a As String
        ' restrict keypress to acceptable only; do not allow multiple decimal points

        a = e.KeyChar
        If IsNumeric(a) Then
            Exit Sub

        ElseIf a = decsep Then
            If TextBoxAmount.Text.IndexOf(decsep) <> -1 Then
                e.Handled = True
            End If
        Else
            ' Everything else is suppressed, including "+", "-" and the backspace character. Those
            ' keys take effect only through the form-level handlers that call action.
            e.Handled = True

        End If

    End Sub

    ''' <summary>
    ''' Remembers this box in tb and arms entrymode, so the next digit appends.
    ''' </summary>
    Private Sub TextBoxAmount_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxAmount.Enter
        ' clear the amount text when focusing by tab-ing
        tb = TextBoxAmount  ' store last active textbox reference

        If TextBoxAmount.Text = "" Then
        Else
            ' A lone "0" is cleared on entry so typing does not produce "05".
            If TextBoxAmount.Text = "0" Then
                TextBoxAmount.Text = ""
            End If
        End If

        entrymode = True

    End Sub

    ''' <summary>
    ''' Each tab's dynamic controls are created on its first visit only. The guards are data1(0),
    ''' TrigListBox1's item count and numtextboxinput1, and a later visit exits the Select early.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Dim name As String
        Dim x As Integer
        Dim f2 As System.Drawing.Font
        name = TabControl1.SelectedTab.Name


        ' Runs on every tab change: b(25) shows image 26 on TabPage1 and image 25 everywhere else.
        b(24).Enabled = True
        b(25).Image = ImageList2.Images(25)
        Select Case name
            Case "TabPage1" : b(25).Image = ImageList2.Images(26) : TextBoxAmount.Focus()
            Case "TabPage3"
                ' data table, built on the first visit only
                If data1(0) IsNot Nothing Then Exit Select

                ' Builds ten rows, each a pair of boxes 20 pixels tall stacked by row index. Row
                ' 3, for example, sits at Top 60, with the 80-wide box at Left 0 and the 40-wide
                ' box at Left 80.
                For x = 0 To 9
                    data1(x) = New TextBox
                    data1(x).Width = 80
                    data1(x).Height = 20
                    data1(x).Left = 0
                    data1(x).Top = x * 20

                    data1(x).Show()
                    PanelData.Controls.Add(data1(x))
                    data2(x) = New TextBox
                    data2(x).Width = 40
                    data2(x).Height = 20
                    data2(x).Left = 80
                    data2(x).Top = x * 20
                    data2(x).Show()
                    PanelData.Controls.Add(data2(x))
                    AddHandler data1(x).Enter, AddressOf TextBoxData1_Enter
                    AddHandler data2(x).Enter, AddressOf TextBoxData2_Enter
                    AddHandler data1(x).TextChanged, AddressOf TextBoxData1_TextChanged
                    AddHandler data2(x).TextChanged, AddressOf TextBoxData2_TextChanged
                    AddHandler data1(x).KeyPress, AddressOf TextBoxData1_KeyPress
                    AddHandler data2(x).KeyPress, AddressOf TextBoxData2_KeyPress
                Next x
            Case "TabPage4"
                ' Only TrigListBox1 is checked, and TrigListBox2 is filled in the same pass. The
                ' two lists always get their four entries together.
                If TrigListBox1.Items.Count > 0 Then Exit Select
                TrigListBox1.Items.Add("Angle")
                TrigListBox1.Items.Add("Hypotenuse")
                TrigListBox1.Items.Add("Adjacent")
                TrigListBox1.Items.Add("Opposite")

                TrigListBox2.Items.Add("Angle")
                TrigListBox2.Items.Add("Hypotenuse")
                TrigListBox2.Items.Add("Adjacent")
                TrigListBox2.Items.Add("Opposite")

            Case "TabPage5"
                ' On later visits this only refocuses the first input.
                If numtextboxinput1 IsNot Nothing Then numtextboxinput1.Focus() : Exit Select
                numtextboxinput1 = New NumericTextBox
                numtextboxinput1.Left = 156
                numtextboxinput1.Top = 288
                numtextboxinput1.Width = 80
                f2 = New System.Drawing.Font("Microsoft Sans Serif", 9.75)
                numtextboxinput1.Font = f2
                AddHandler numtextboxinput1.TextChanged, AddressOf TextBoxUtility_TextChanged
                AddHandler numtextboxinput1.Click, AddressOf TextBoxUtility_click
                numtextboxinput1.Visible = True
                ' The boxes are added to TabPages(4), the fifth page by position, while the Case
                ' matches on the tab's name.
                Me.TabControl1.TabPages(4).Controls.Add(numtextboxinput1)
                numtextboxinput1.Show()
                numtextboxinput2 = New NumericTextBox
                numtextboxinput2.Left = 156
                numtextboxinput2.Top = 332
                numtextboxinput2.Width = 80
                numtextboxinput2.Font = f2

                AddHandler numtextboxinput2.TextChanged, AddressOf TextBoxUtility_TextChanged
                AddHandler numtextboxinput2.Click, AddressOf TextBoxUtility_click
                numtextboxinput2.Visible = True
                Me.TabControl1.TabPages(4).Controls.Add(numtextboxinput2)
                numtextboxinput2.Show()
                ' Both combos get the same eight entries. Index 0 is the "[ Select ]" placeholder
                ' and is selected first.
                ComboBox1.Items.Add("[ Select ]")
                ComboBox1.Items.Add("Radius")
                ComboBox1.Items.Add("Arc length")
                ComboBox1.Items.Add("Arc width (Chord)")
                ComboBox1.Items.Add("Arc height (Sagitta)")
                ComboBox1.Items.Add("Central angle")
                ComboBox1.Items.Add("Apothem")
                ComboBox1.Items.Add("Circumference")
                ComboBox1.SelectedIndex = 0

                ComboBox2.Items.Add("[ Select ]")
                ComboBox2.Items.Add("Radius")
                ComboBox2.Items.Add("Arc length")
                ComboBox2.Items.Add("Arc width (Chord)")
                ComboBox2.Items.Add("Arc height (Sagitta)")
                ComboBox2.Items.Add("Central angle")
                ComboBox2.Items.Add("Apothem")
                ComboBox2.Items.Add("Circumference")
                ComboBox2.SelectedIndex = 0
                numtextboxinput1.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Lets pending messages run, then puts focus back on the entry box whenever the form is
    ''' reactivated.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Application.DoEvents()
        TextBoxAmount.Focus()

    End Sub
    ''' <summary>
    ''' Empties all five inputs and the result, and disables all five solve buttons.
    ''' </summary>
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click
        Field0.Text = ""
        Field1.Text = ""
        Field2.Text = ""
        Field3.Text = ""
        Field4.Text = ""
        Me.Button0.Enabled = False
        Me.Button1.Enabled = False
        Me.Button2.Enabled = False
        Me.Button3.Enabled = False
        Me.Button4.Enabled = False
        Me.TextBoxResult.Text = ""


    End Sub

    ''' <summary>
    ''' Each solve button passes calc a method name, and calc's Select Case matches that exact
    ''' string.
    ''' </summary>
    Private Sub Button0_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button0.Click
        calc("irr")
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        calc("pv")
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        calc("fv")
    End Sub

    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        calc("periods")
    End Sub

    Private Sub Button4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        calc("pmt")
    End Sub


    ''' <summary>
    ''' Builds signed, per-period inputs from the fields, then runs the chosen Visual Basic
    ''' financial function and writes a labelled result to TextBoxResult.
    ''' </summary>
    Function calc(ByVal meth As String) As Boolean
        Dim dueadd As Integer
        Dim result As Single
        Dim periodic_payment As Single
        Dim future_value As Single
        Dim present_value As Single
        Dim periodic_rate As Single
        Dim number_of_periods As Single
        Dim periods_per_annum As Integer
        ' Turns the compounding choice into periods per year: index 0 is 12, 1 is 4, 2 is 1, and 3
        ' takes 365, 360 or 366 from the year-days combo. With no match it stays 0.
        If ComboBoxCompounding1.SelectedIndex = 2 Then
            periods_per_annum = 1  ' annual
        ElseIf ComboBoxCompounding1.SelectedIndex = 1 Then
            periods_per_annum = 4  ' quarterly
        ElseIf ComboBoxCompounding1.SelectedIndex = 0 Then
            periods_per_annum = 12  ' monthly
        ElseIf ComboBoxCompounding1.SelectedIndex = 3 Then
            ' like 365/366... days per annum
            If Me.ComboBoxYearDays1.SelectedIndex = 0 Then
                periods_per_annum = 365
            ElseIf Me.ComboBoxYearDays1.SelectedIndex = 1 Then
                periods_per_annum = 360
            ElseIf Me.ComboBoxYearDays1.SelectedIndex = 2 Then
                periods_per_annum = 366
            End If
        End If

        ' DueDate.BegOfPeriod means payments fall at the start of each period. Every other choice
        ' uses end of period.
        If Me.ComboBoxDue.SelectedIndex = 1 Then
            dueadd = DueDate.BegOfPeriod
        Else
            dueadd = DueDate.EndOfPeriod
        End If
        ' Text that does not parse as a number, such as a lone minus sign, is reported instead, as
        ' are inputs the financial functions cannot solve.
        Try
            If Me.Field0.Text = "" Then
                periodic_rate = 0
            Else
                ' e.g. if periodic_rate is 12 percent per annum then (12/12)/100
                ' Rate is entered as percent per annum
                periodic_rate = Me.Field0.Text / periods_per_annum / 100
            End If

            If Me.Field1.Text = "" Then
                present_value = 0.0
            Else
                present_value = CSng(Me.Field1.Text)
            End If
            If Me.Field2.Text = "" Then
                future_value = 0.0
            Else
                ' The financial functions expect money in and money out with opposite signs.
                ' Field2 is flipped whenever a present value is given, so PV 1000 with Field2 1500
                ' passes FV -1500.
                If present_value = 0 Then
                    future_value = CSng(Me.Field2.Text)
                Else
                    future_value = -Me.Field2.Text
                End If

            End If
            If Me.Field3.Text = "" Then
                number_of_periods = 0.0
            Else
                number_of_periods = CSng(Me.Field3.Text)
            End If

            If Me.Field4.Text = "" Then
                periodic_payment = 0.0
            Else
                ' Field4 is sent as the Pmt argument. It keeps its sign only when both the Field2
                ' value and the present value are zero. This test reads future_value after its
                ' negation above, so Field2 must be parsed first.
                If future_value = 0.0 And present_value = 0.0 Then
                    periodic_payment = CSng(Me.Field4.Text)
                Else
                    periodic_payment = -Me.Field4.Text

                End If

            End If


            Select Case meth
                Case "irr"

                    ' The period count must be whole, e.g. 36 passes but 36.5 stops with the
                    ' message.
                    If number_of_periods - Int(number_of_periods) <> 0 Then

                        MsgBox("Fractions of periods are not permitted.", MsgBoxStyle.Exclamation)

                        Me.Field3.Focus()
                        Exit Function

                    End If

                    ' Rate returns the per-period rate, and multiplying by periods_per_annum
                    ' annualises it. For example, 0.01 monthly × 12 = 0.12, which the "Percent"
                    ' format shows as 12.00%.
                    result = Rate([NPer]:=number_of_periods, [Pmt]:=periodic_payment, [PV]:=present_value, [FV]:=future_value, [Due]:=dueadd) * periods_per_annum

                    ' An annual rate above 3, meaning 300%, is shown with a "Check input." prefix
                    ' and a trailing "+" instead of the normal label.
                    If result > 3 Then
                        Me.TextBoxResult.Text = "Check input.  " & Format(result, "Percent") & "+"
                    Else
                        Me.TextBoxResult.Text = "Rate = " & Format(result, "Percent") & " per annum"
                    End If
                Case "pv"
                    ' PV, FV and Pmt are negated so that results under this sign convention
                    ' display as positive amounts.
                    result = -PV([Rate]:=periodic_rate, [NPer]:=number_of_periods, [Pmt]:=periodic_payment, [FV]:=future_value, [Due]:=dueadd)
                    Me.TextBoxResult.Text = "Present value = " & Format(result, "Currency")
                Case "fv"
                    result = -FV([Rate]:=periodic_rate, [NPer]:=number_of_periods, [Pmt]:=periodic_payment, [PV]:=present_value, [Due]:=dueadd)
                    Me.TextBoxResult.Text = "Future value = " & Format(result, "Currency")
                Case "periods"
                    Application.DoEvents()
                    result = NPer([Rate]:=periodic_rate, [Pmt]:=periodic_payment, [PV]:=present_value, [FV]:=future_value, [Due]:=dueadd)
                    ' A negative period count means the inputs cannot be met, so only a prompt is
                    ' shown.
                    If result < 0 Then
                        Me.TextBoxResult.Text = "Review input."

                    Else
                        Me.TextBoxResult.Text = "Periods = " & Format(result, "Standard") & " " & LCase(periods_str)
                    End If
                Case "pmt"
                    result = -Pmt([Rate]:=periodic_rate, [NPer]:=number_of_periods, [PV]:=present_value, [FV]:=future_value, [Due]:=dueadd)

                    ' The period label is periods_str without its last character. An empty
                    ' periods_str makes Substring throw, and the Catch turns that into "Review
                    ' input.".
                    Me.TextBoxResult.Text = "Payment per " & periods_str.Substring(0, periods_str.Length - 1) & " = " & Format(result, "Currency")

            End Select
        Catch ex As Exception
            Me.TextBoxResult.Text = "Review input."
        End Try


    End Function

End Class
