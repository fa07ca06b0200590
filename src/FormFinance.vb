' Solves time-value-of-money problems from five numeric fields: annual rate (Field0), present
' value (Field1), future value (Field2), number of periods (Field3) and payment (Field4). Each
' field edit reruns enable(), which offers only the solve buttons whose missing value the filled
' fields can produce. A button then calls calc, which converts the text, sets cash-flow signs,
' turns the annual rate into a per-period rate and calls a Visual Basic Financial function. A
' keypad of fifteen picture boxes, the edit menu and the keyboard handlers all edit whichever box
' tb last pointed to. The compounding choice sets both the per-year divisor calc uses and the
' period word periods_str that result text needs; its handler first runs during Load.
Public Partial Class FormFinance
    ''' <summary>
    ''' Target of the keypad and the edit menu. Each field's Enter and Click handlers and the result
    ''' box's Enter handler point it at that box. It stays Nothing until one of them runs, and every
    ''' handler that uses it catches the resulting error.
    ''' </summary>
    Public tb As TextBox
    ''' <summary>
    ''' Plural period word set by the compounding handler and read by calc. The payment text drops
    ''' its last character, so the word must be a plural with one trailing letter, e.g. Months gives
    ''' Month.
    ''' </summary>
    Dim periods_str As String
    ''' <summary>
    ''' One dialog instance, created with the form and shown modally each time the day-calculator
    ''' link is used.
    ''' </summary>
    Dim frmDays As New FormDays
    Dim data1(9) As TextBox 'Control Array
    Dim data2(9) As TextBox 'Control Array
    ''' <summary>
    ''' Fifteen keypad tiles built in Load. ButtonNr_MouseDown acts on a tile's index in this array,
    ''' so the Select cases in Load fix what each tile does.
    ''' </summary>
    Dim b(14) As PictureBox 'Control Array

    Private Sub FormFinance_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load    ' Load Form
        Dim i As Integer
        Me.Width = 510
        Me.Height = 380
        frmFinance.Left = 0
        frmFinance.Top = 68
        ' The designer button stays hidden; the generated tiles share its MouseDown handler
        ' instead.
        ButtonNr.Visible = False

        ComboBoxCompounding1.Items.Add("Compounded monthly")
        ComboBoxCompounding1.Items.Add("Compounded quarterly")
        ComboBoxCompounding1.Items.Add("Compounded annually")
        ComboBoxCompounding1.Items.Add("Compounded daily")
        ' Setting the index raises SelectedIndexChanged, which fills periods_str and the period
        ' label before any calculation can run. The item order here must match the index tests in
        ' calc and in that handler.
        ComboBoxCompounding1.SelectedIndex = 0

        ComboBoxYearDays1.Items.Add("365 days in year")
        ComboBoxYearDays1.Items.Add("360 days in year")
        ComboBoxYearDays1.Items.Add("366 days in year")
        ' Shown only for daily compounding, which is also the only case in which calc reads it.
        ComboBoxYearDays1.SelectedIndex = 0

        ComboBoxDue.Items.Add("Due in arrears")
        ComboBoxDue.Items.Add("Due in advance")
        ' In calc, index 1 becomes a due value of 1 (start of period) and index 0 becomes 0 (end
        ' of period).
        ComboBoxDue.SelectedIndex = 0

        ' buttonWidth is the cell pitch. Each tile is buttonWidth-2 = 44 px, leaving a 2 px gap.
        ' Row r starts at 6 + 46*r, so the bottom row (r = 4) spans 190 to 234, which fits the
        ' 240 px panel height.
        Dim buttonWidth As Integer = 46
        Dim leftMargin As Integer = 6 : Dim topMargin As Integer = 6
        ' The third column spans 6 + 46*2 = 98 to 142, inside the 149 px width.
        Panel1.Width = 149 : Panel1.Height = 240

        ' The tiles form a 3 by 5 grid: 7-9 on row 0, 4-6 on row 1, 1-3 on row 2, then tiles 0, 12
        ' and 13 on row 3 and tiles 11, 10 and 14 on row 4. Digit tiles use the image at their own
        ' index; the other five use fixed image indexes.
        For i = 0 To 14
            b(i) = New PictureBox
            b(i).SizeMode = PictureBoxSizeMode.Normal
            b(i).BackColor = Color.Black

            Select Case i
                Case 0
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 3 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 1
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 2 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 2
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 2 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 3
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 2 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 4
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 1 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 5
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 1 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 6
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 1 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 7
                    b(i).Left = leftMargin : b(i).Top = topMargin : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 8
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 9
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 10
                    b(i).Left = leftMargin + buttonWidth : b(i).Top = topMargin + buttonWidth * 4 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(17)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 11
                    b(i).Left = leftMargin : b(i).Top = topMargin + buttonWidth * 4 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(18)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 12
                    b(i).Left = leftMargin + buttonWidth * 1 : b(i).Top = topMargin + buttonWidth * 3 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(10)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 13
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 3 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(25)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
                Case 14
                    b(i).Left = leftMargin + buttonWidth * 2 : b(i).Top = topMargin + buttonWidth * 4 : b(i).Width = buttonWidth - 2 : b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(27)
                    b(i).Visible = True : Panel1.Controls.Add(b(i))
            End Select

            ' Every tile shares one handler, which identifies the pressed tile by its position in
            ' b.
            AddHandler b(i).MouseDown, AddressOf ButtonNr_MouseDown
        Next i

    End Sub
    ''' <summary>
    ''' Clearing the fields already reruns enable() through TextChanged, and an all-empty mask
    ''' disables every button. The explicit disables leave the same state.
    ''' </summary>
    Private Sub ButtonClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear.Click    ' Clear Form
        Field0.Text = ""
        Field1.Text = ""
        Field2.Text = ""
        Field3.Text = ""
        Field4.Text = ""
        Button0.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        TextBoxResult.Text = ""
    End Sub
    ''' <summary>
    ''' The five solve buttons map to calc keys: 0 rate, 1 present value, 2 future value, 3 number
    ''' of periods, 4 payment.
    ''' </summary>
    Private Sub Button0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button0.Click
        calc("irr")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        calc("pv")
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        calc("fv")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        calc("periods")
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        calc("pmt")
    End Sub

    ''' <summary>
    ''' Reads all five fields, solves for the quantity named by meth and writes one sentence into
    ''' TextBoxResult. Blank fields count as zero.
    ''' </summary>
    Function calc(ByVal meth As String) As Boolean
        ' Consider a Loan of $50,000.00 over 20-years at 7.5% per annum.
        ' Consider a Loan of $10,000.00 over (3-years x 12) at 8.2% per annum.
        ' Consider savings of $100.00 every month at 12% per annum.
        ' Consider savings of $10,000.00 over 20-years at 7.5% per annum.
        ' Consider savings of $10,000.00 over 20-years at 12.15% per annum
        '
        '   Rate       = Interest Rate per Period
        '   pv         = Present Value
        '   Nper       = Number of Payments
        '   fv         = Future Value
        '   Payment()  = Amount of Each Payment
        '   Due        = Payment Due at Beginning or End of Period
        ' PV & FVs are negative to represent cash outflow

        Dim result As Single
        ' All amounts are Single, so large sums keep only about seven significant digits.
        Dim fv, pv As Single
        Dim pmt As Single
        Dim periods As Single
        Dim rate As Single
        Dim yeardays As Integer
        Dim vdue As Integer

        ' yeardays is the number of compounding periods per year: 12, 4 or 1, or for daily
        ' compounding 365, 360 or 366. It divides the annual rate, and for the rate result it
        ' scales the per-period answer back up to a yearly one.
        If ComboBoxCompounding1.SelectedIndex = 2 Then yeardays = 1
        If ComboBoxCompounding1.SelectedIndex = 1 Then yeardays = 4
        If ComboBoxCompounding1.SelectedIndex = 0 Then yeardays = 12
        If ComboBoxCompounding1.SelectedIndex = 3 Then
            If ComboBoxYearDays1.SelectedIndex = 0 Then yeardays = 365
            If ComboBoxYearDays1.SelectedIndex = 1 Then yeardays = 360
            If ComboBoxYearDays1.SelectedIndex = 2 Then yeardays = 366
        End If

        ' vdue is passed as the Due argument of every Financial call.
        If ComboBoxDue.SelectedIndex = 1 Then
            vdue = 1
        Else
            vdue = 0
        End If

        ' The field text is converted implicitly; text that does not parse as a number, such as a
        ' lone minus sign, is reported instead, as are inputs the Financial functions cannot solve.
        ' For example, 7.5 compounded monthly gives 7.5 / 12 / 100 = 0.00625 per period.
        Try
            If Field0.Text = "" Then rate = 0 Else rate = (Field0.Text / yeardays) / 100
            ' pv keeps its typed sign. fv is negated whenever a present value is also given, and
            ' pmt is negated unless pv and fv are both zero. Example: saving 100 a month at 12%
            ' for 12 periods leaves pmt at +100, Financial.FV returns about -1268.25, and the
            ' negation shows 1268.25.
            If Field1.Text = "" Then pv = 0 Else pv = Field1.Text
            If Field2.Text = "" Then
                fv = 0
            Else : If pv = 0 Then fv = Field2.Text Else fv = -Field2.Text   ' If loan then fv is 0. Otherwise fv is negative.
            End If
            If Field3.Text = "" Then periods = 0 Else periods = Field3.Text
            If Field4.Text = "" Then
                pmt = 0
            Else : If fv = 0 And pv = 0 Then pmt = Field4.Text Else pmt = -Field4.Text  ' If loan then pmt is negative.
            End If

            Select Case meth
                Case "irr"
                    ' Rate needs a whole number of periods. On a fraction, focus goes back to the
                    ' periods field and the result box is left unchanged.
                    If periods - Int(periods) <> 0 Then
                        MsgBox("Fractions of periods are not permitted.", MsgBoxStyle.Exclamation)
                        Field3.Focus() : Exit Function
                    End If
                    ' Financial.Rate iterates from a 0.1 guess and returns a per-period rate. For
                    ' example, 0.01 a month times 12 gives 0.12, shown as 12.00%. Yearly results
                    ' above 3 (300 percent) are flagged for checking, and a rate that does not
                    ' converge throws into the Catch.
                    result = Financial.Rate(periods, pmt, pv, fv, vdue, 0.1) * yeardays
                    If result > 3 Then
                        TextBoxResult.Text = "Check input.  " & Format(result, "Percent") & "+"
                    Else
                        TextBoxResult.Text = "Rate = " & Format(result, "Percent") & " per annum"
                    End If
                Case "pv"
                    ' PV, FV and Pmt return a value signed opposite to the cash flows passed in,
                    ' so each result is negated for display.
                    result = -Financial.PV(rate, periods, pmt, fv, vdue)
                    TextBoxResult.Text = "Present value = " & Format(result, "Currency")
                Case "fv"
                    result = -Financial.FV(rate, periods, pmt, pv, vdue)
                    TextBoxResult.Text = "Future value = " & Format(result, "Currency")
                Case "periods"
                    Application.DoEvents()
                    ' NPer's result keeps its own sign; a negative count cannot be a number of
                    ' periods, so it is reported instead of shown.
                    result = Financial.NPer(rate, pmt, pv, fv, vdue)
                    If result < 0 Then
                        TextBoxResult.Text = "Review input."
                    Else
                        TextBoxResult.Text = "Periods = " & Format(result, "Standard") & " " & LCase(periods_str)
                    End If
                Case "pmt"
                    result = -Financial.Pmt(rate, periods, pv, fv, vdue)
                    ' Drops the last character of periods_str, e.g. Quarters becomes Quarter.
                    TextBoxResult.Text = "Payment per " & periods_str.Substring(0, periods_str.Length - 1) & " = " & Format(result, "Currency")
            End Select
        Catch ex As Exception
            ' A conversion failure or an exception from any Financial function lands here with one
            ' shared message.
            TextBoxResult.Text = "Review input."
        End Try
    End Function
    ''' <summary>
    ''' Builds a bit mask of the non-blank fields (rate 1, present value 2, future value 4, periods
    ''' 8, payment 16). Only the buttons listed below for that exact mask are enabled; any other
    ''' combination, including all five filled (31), leaves every button disabled.
    ''' </summary>
    Private Sub enable()
        Dim mask As Integer
        Button0.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False

        If Field0.Text.Trim <> "" Then mask = 1
        If Field1.Text.Trim <> "" Then mask = mask + 2
        If Field2.Text.Trim <> "" Then mask = mask + 4
        If Field3.Text.Trim <> "" Then mask = mask + 8
        If Field4.Text.Trim <> "" Then mask = mask + 16

        ' Example: rate, periods and payment give 1 + 8 + 16 = 25, which offers present value and
        ' future value. Present value, future value, periods and payment give 2 + 4 + 8 + 16 = 30,
        ' which offers the rate.
        Select Case mask
            Case 19 : Button3.Enabled = True
            Case 13 : Button4.Enabled = True
                Button1.Enabled = True
            Case 7 : Button3.Enabled = True
            Case 11 : Button4.Enabled = True
                Button2.Enabled = True
            Case 21 : Button3.Enabled = True
            Case 26 : Button0.Enabled = True
            Case 28 : Button0.Enabled = True
            Case 25 : Button1.Enabled = True
                Button2.Enabled = True
            Case 30 : Button0.Enabled = True
            Case 14 : Button0.Enabled = True
            Case 15 : Button4.Enabled = True
        End Select
    End Sub

    Private Sub Field0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field0.Click    ' Select a numeric field 
        tb = Field0
    End Sub

    Private Sub Field0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field0.TextChanged    ' Calc fields determine which buttons are enabled
        ' enable() reruns on every change, as the day calculator or a paste can fill a field
        ' several characters at a time.
        If Field0.Text.Length < 2 Then
            Field0.Text = Field0.Text.Trim
        End If
        enable()
    End Sub

    Private Sub Field1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field1.Click    ' Select a NUMERIC field
        tb = Field1
    End Sub

    Private Sub Field1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field1.TextChanged
        ' Same single-character trim and button refresh as the rate field.
        If Field1.Text.Length < 2 Then
            Field1.Text = Field1.Text.Trim
        End If
        enable()
    End Sub

    Private Sub Field2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field2.Click
        tb = Field2
    End Sub

    Private Sub Field2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field2.TextChanged
        If Field2.Text.Length < 2 Then
            Field2.Text = Field2.Text.Trim
        End If
        enable()
    End Sub

    Private Sub Field3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field3.Click
        tb = Field3
    End Sub

    Private Sub Field3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field3.TextChanged
        If Field3.Text.Length < 2 Then
            Field3.Text = Field3.Text.Trim
        End If
        enable()
    End Sub

    Private Sub Field4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field4.Click
        tb = Field4
    End Sub

    Private Sub Field4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field4.TextChanged
        If Field4.Text.Length < 2 Then
            Field4.Text = Field4.Text.Trim
        End If
        enable()
    End Sub

    ''' <summary>
    ''' Pointing tb at the result box lets Copy take the answer; keypad presses would then write
    ''' into it as well.
    ''' </summary>
    Private Sub TextBoxResult_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxResult.Enter
        tb = TextBoxResult
    End Sub

    ''' <summary>
    ''' Enter fires on keyboard focus as well as on clicks, so tb follows tabbing too.
    ''' </summary>
    Private Sub Field0_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Field0.Enter
        tb = Field0
    End Sub

    Private Sub Field1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Field1.Enter
        tb = Field1
    End Sub

    Private Sub Field2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Field2.Enter
        tb = Field2
    End Sub

    Private Sub Field3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Field3.Enter
        tb = Field3
    End Sub

    Private Sub Field4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Field4.Enter
        tb = Field4
    End Sub

    Private Sub LinkLabelCalcDays_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelCalcDays.LinkClicked
        ' Calculate the number days between dates

        If ComboBoxYearDays1.SelectedIndex = 1 Then
            Dim str As String
            str = "The Day Caluclator is disabled for 360-Days setting."
            MessageBox.Show(str, "Day Calculator", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            frmDays.ShowDialog()
            ' The dialog's day-count text is converted implicitly to an Integer. A zero count
            ' leaves the periods field unchanged; a nonzero count replaces it, which reruns
            ' enable().
            Dim days As Integer : days = frmDays.TextBoxNumberDays.Text
            If days <> 0 Then Field3.Text = days
        End If

    End Sub

    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
    End Sub

    Private Sub ButtonNr_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNr.MouseDown


        Try
            ' Common routine for ALL equations that include a variable input

            Dim i As Integer = Array.IndexOf(b, sender)
            b(i).BorderStyle = BorderStyle.None
            Application.DoEvents()
            If i = 10 Then tb.Text = ""
            If i = 11 Then
                If Not tb.Text = "" Then
                    tb.Text = tb.Text.Substring(0, tb.Text.Length - 1) 'Backspace
                End If
            End If
            If i = 12 Then
                ' DECSEP is added at most once per field.
                If tb.Text.IndexOf(DECSEP) = -1 Then tb.Text = tb.Text & DECSEP
            End If
            If i = 13 Then
                ' A minus sign is accepted only into an empty box, so it can only lead the number.
                If tb.Text = "" Then tb.Text = "-"
            End If
            If i = 14 Then My.Computer.Keyboard.SendKeys("{TAB}")
            If i < 10 Then
                tb.Text = tb.Text & i
            End If
            ' Moves the caret to the end and returns focus to the box, so the next tile or
            ' keystroke continues there.
            tb.SelectionStart = tb.TextLength : tb.Focus()
        Catch ex As Exception ' Invalid button
            Beep()
        End Try

    End Sub

    ''' <summary>
    ''' A new compounding choice changes both the period word and the divisor calc uses, so any
    ''' result shown is cleared. The day calculator and the year-days choice are offered only for
    ''' daily compounding.
    ''' </summary>
    Private Sub ComboBoxCompounding1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompounding1.SelectedIndexChanged
        Select Case ComboBoxCompounding1.SelectedIndex
            Case 0
                TheLabelPeriods.Text = "Periods: Months"
                periods_str = "Months"
                LinkLabelCalcDays.Enabled = False
            Case 1
                TheLabelPeriods.Text = "Periods: Quarters"
                periods_str = "Quarters"
                LinkLabelCalcDays.Enabled = False
            Case 2
                TheLabelPeriods.Text = "Periods: Years"
                periods_str = "Years"
                LinkLabelCalcDays.Enabled = False
            Case 3
                TheLabelPeriods.Text = "Periods: Days"
                periods_str = "Days"
                LinkLabelCalcDays.Enabled = True
        End Select

        If ComboBoxCompounding1.SelectedIndex = 3 Then ComboBoxYearDays1.Visible = True Else ComboBoxYearDays1.Visible = False
        TextBoxResult.Text = ""
    End Sub


    ''' <summary>
    ''' Lets through a single digit, DECSEP, a minus sign or backspace (character 8) and swallows
    ''' every other key. Position is not checked, so text such as 1-2 can be typed; calc then
    ''' reports it through its Catch.
    ''' </summary>
    Private Sub Field0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field0.KeyPress
        Dim s As String : s = e.KeyChar
        If Not IsNumeric(s) And s <> DECSEP And s <> "-" And Asc(s) <> 8 Then e.Handled = True
    End Sub

    Private Sub Field1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field1.KeyPress
        Dim s As String : s = e.KeyChar
        If Not IsNumeric(s) And s <> DECSEP And s <> "-" And Asc(s) <> 8 Then e.Handled = True
    End Sub

    Private Sub Field2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field2.KeyPress
        Dim s As String : s = e.KeyChar
        If Not IsNumeric(s) And s <> DECSEP And s <> "-" And Asc(s) <> 8 Then e.Handled = True
    End Sub

    Private Sub Field3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field3.KeyPress
        Dim s As String : s = e.KeyChar
        ' The periods field also rejects the minus sign, so a negative period count cannot be
        ' typed.
        If Not IsNumeric(s) And s <> DECSEP And Asc(s) <> 8 Then e.Handled = True
    End Sub

    Private Sub Field4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Field4.KeyPress
        Dim s As String : s = e.KeyChar
        If Not IsNumeric(s) And s <> DECSEP And s <> "-" And Asc(s) <> 8 Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The empty Catch blocks in these menu handlers swallow the error raised while tb is still
    ''' Nothing.
    ''' </summary>
    Private Sub UndoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem2.Click
        Try
            If tb.CanUndo Then tb.Undo()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Copies the selection, then rebuilds the text without it. With 1234567, ss = 2 and sl = 3,
    ''' the result is "12" + "67" = "1267" and the caret returns to position 2. Assigning Text
    ''' reruns enable() through TextChanged.
    ''' </summary>
    Private Sub CutToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        Try
            If Not tb.SelectedText = "" Then
                Dim str As String : str = tb.SelectedText
                ' Passing False means the clipboard text is not kept after the program exits.
                Clipboard.SetDataObject(str, False)
                Dim ss As Integer = tb.SelectionStart
                Dim sl As Integer = tb.SelectionLength
                tb.Text = tb.Text.Substring(0, ss) + tb.Text.Substring(ss + sl)
                tb.SelectionStart = ss
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        Try
            If Not tb.SelectedText = "" Then
                Dim str As String : str = tb.SelectedText
                Clipboard.SetDataObject(str, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only clipboard text that IsNumeric accepts as a whole is inserted, at the caret, and the
    ''' caret moves past it. Any selected text stays in place, and non-numeric text is dropped
    ''' without a message.
    ''' </summary>
    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click
        Try
            If Clipboard.GetDataObject.GetDataPresent(DataFormats.Text) Then
                Dim data As String : data = Clipboard.GetDataObject.GetData(DataFormats.Text)
                Dim ss As Integer = tb.SelectionStart
                If IsNumeric(data) Then
                    tb.Text = tb.Text.Substring(0, ss) + data + tb.Text.Substring(ss)
                    tb.SelectionStart = ss + data.Length
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Delete wipes the whole field rather than one character, and the change reruns enable().
    ''' </summary>
    Private Sub Field0_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Field0.KeyDown
        If e.KeyCode = Keys.Delete Then Field0.Text = ""
    End Sub
    Private Sub Field1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Field1.KeyDown
        If e.KeyCode = Keys.Delete Then Field1.Text = ""
    End Sub
    Private Sub Field2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Field2.KeyDown
        If e.KeyCode = Keys.Delete Then Field2.Text = ""
    End Sub
    Private Sub Field3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Field3.KeyDown
        If e.KeyCode = Keys.Delete Then Field3.Text = ""
    End Sub
    Private Sub Field4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Field4.KeyDown
        If e.KeyCode = Keys.Delete Then Field4.Text = ""
    End Sub

End Class
