''' <summary>
''' Collects a cash-flow table of up to 251 rows, each an amount with the number of periods it
''' repeats for, and computes its net total, present value, future value or internal rate of return.
''' Ten pairs of text boxes, made at load, show a scrollable window onto the string table
''' data_array. TextChanged writes edits back into it, and refreshdata repaints the window, with
''' suspendchanges stopping the repaint from feeding back. Each button's calculation first calls
''' createcflowtable, which turns the strings into the numeric cflowarray with each row's starting
''' period and sets totalvar and abstotal. Rates are split per compounding period by calcterms, and
''' an on-screen keypad of picture boxes edits whichever box tb points at.
''' </summary>
Public Class FormFinance2
    ''' <summary>
    ''' Amount boxes of the ten visible rows; box j shows column 1 of table row j plus the scroll
    ''' offset.
    ''' </summary>
    Dim data1(9) As TextBox
    ''' <summary>
    ''' Period-count boxes, 40 pixels wide, showing column 0 of the same rows.
    ''' </summary>
    Dim data2(9) As TextBox
    ''' <summary>
    ''' Visible row (0-9) of the data box that last got focus; adding VScrollBar1.Value gives the
    ''' table row that insert and delete act on.
    ''' </summary>
    Dim data_index As Integer
    ''' <summary>
    ''' Highest table row written by typing. TextChanged only raises it, delete-row rescans it and
    ''' clear resets it to 0. createcflowtable reads rows 0 to maxrow + 1, and PVCalc and FVCalc
    ''' read rows 0 to maxrow.
    ''' </summary>
    Dim maxrow As Integer = 0
    ''' <summary>
    ''' Raw text of the table: column 0 is the period count (blank means 1) and column 1 is the
    ''' amount; row indexes run 0 to 250.
    ''' </summary>
    Dim data_array(250, 1) As String
    ''' <summary>
    ''' True while code fills the visible boxes, so the TextChanged handlers neither copy the text
    ''' back nor move maxrow.
    ''' </summary>
    Dim suspendchanges As Boolean
    ''' <summary>
    ''' Numeric table built by createcflowtable: column 0 is the period count, column 1 the amount
    ''' per period, and column 2 the number of periods that come before the row.
    ''' </summary>
    Dim cflowarray(250, 2) As Single
    ''' <summary>
    ''' Sum of period count times amount over the scanned rows, which is the undiscounted net total.
    ''' </summary>
    Dim totalvar As Single
    ''' <summary>
    ''' Same sum over absolute values; it equals the absolute value of totalvar only when no two
    ''' products have opposite signs.
    ''' </summary>
    Dim abstotal As Single
    ''' <summary>
    ''' Text box that the keypad, the Delete key and the edit menu act on; it is Nothing until a
    ''' data box is entered or the interest box is clicked.
    ''' </summary>
    Public tb As TextBox
    ''' <summary>
    ''' Keypad picture boxes; the index of a box in this array is the key it stands for in
    ''' ButtonNr_Mousedown.
    ''' </summary>
    Dim b(14) As PictureBox

    Private Sub ComboBoxYearDays_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxYearDays.SelectedIndexChanged
        ' Any change to the day count clears the shown result, since it no longer matches the
        ' settings.
        TextBoxResult2.Text = ""
    End Sub

    Private Sub ComboBoxCompounding_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCompounding.SelectedIndexChanged
        ' Index 3 is the daily item added in the load handler, and it is the only choice for which
        ' calcterms reads the day count.
        If ComboBoxCompounding.SelectedIndex = 3 Then
            ComboBoxYearDays.Visible = True
        Else
            ComboBoxYearDays.Visible = False
        End If
        TextBoxResult2.Text = ""
    End Sub

    Private Sub Buttoninsertrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertRow.Click
        'insert blank row in array and shift down
        Try
            ' Past row 245 the insert only beeps. Below that, the shift drops whatever text is in
            ' row 250.
            If maxrow > 245 Then
                Beep()
                Exit Sub
            End If
            ' Walks from the bottom up so each row is copied before it is overwritten. For
            ' example, with the cursor on row 3 and rows 0-5 used, rows 3-5 move to 4-6 and row 3
            ' is then blanked.
            For i As Integer = cflowarray.GetUpperBound(0) To (data_index + VScrollBar1.Value + 1) Step -1
                data_array(i, 0) = data_array(i - 1, 0)
                data_array(i, 1) = data_array(i - 1, 1)
            Next i
            data_array(data_index + VScrollBar1.Value, 0) = ""
            data_array(data_index + VScrollBar1.Value, 1) = ""
            ' Repaints with suspendchanges set, so the blanked row stays blank in data_array.
            ' maxrow grows by one because the last used row has moved down.
            refreshdata()
            maxrow = maxrow + 1
            ' The shown period and result belong to the old layout, so they are cleared.
            LabelPeriod.Text = ""
            TextBoxResult2.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Scrolling only changes the offset; the boxes are refilled from data_array at the new
        ' offset.
        refreshdata()
    End Sub

    Public Sub refreshdata()
        'refresh data on screen after scrolldown
        Try
            Dim item As String
            suspendchanges = True
            ' Each box is blanked before it is filled; with suspendchanges True neither write
            ' reaches data_array.
            For j As Integer = 0 To 9
                data1(j).Text = ""
                data2(j).Text = ""
                ' Shows table row j plus the scroll value, so at scroll value 5 box 0 shows row 5.
                ' The amount (column 1) goes to data1 and the period count (column 0) goes to
                ' data2.
                item = data_array(j + VScrollBar1.Value, 1)
                data1(j).Text = item
                item = data_array(j + VScrollBar1.Value, 0)
                data2(j).Text = item
            Next j
            suspendchanges = False
        Catch ex As Exception
        End Try
    End Sub

    Private Function createcflowtable() As String
        'this function remodels the arrays to allow for proper discounting
        Dim year As Integer
        ' Returns "" on success, or "error" after a zero period count, a failed conversion or a
        ' zero period sum; callers test only for "error".
        Dim yrinc As Single
        Try
            totalvar = 0
            abstotal = 0
            ' Cleared first so rows left over from a longer earlier table do not add in.
            Array.Clear(cflowarray, 0, cflowarray.Length)
            ' For example, row 0 holds amount -1000 with blank periods and row 1 holds amount 600
            ' with periods 2. Row 0 gets count 1, start 0 and year 1, and row 1 gets count 2,
            ' start 1 and year 3. That gives totalvar = -1000 + 1200 = 200 and abstotal = 2200.
            For i As Integer = 0 To maxrow + 1
                If data_array(i, 0) = "" Then
                    cflowarray(i, 0) = 1
                    yrinc = 1
                ElseIf data_array(i, 0) = "0" Then
                    ' An explicit "0" is refused, while a blank already counts as one period.
                    MessageBox.Show("Periods value must not be a zero.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return "error"
                Else
                    ' CType throws on text that is not a number, and the Catch turns that into
                    ' "error".
                    cflowarray(i, 0) = CType(data_array(i, 0), Single)
                    yrinc = CType(data_array(i, 0), Single)
                End If
                ' A blank amount, such as a cleared cell or an inserted row, stays 0.
                If data_array(i, 1) <> "" Then cflowarray(i, 1) = CType(data_array(i, 1), Single)

                ' year is a running period count. Column 2 keeps its value from before this row's
                ' periods are added, which is the row's first period counted from zero.
                year = year + yrinc
                cflowarray(i, 2) = year - yrinc
                totalvar = totalvar + (cflowarray(i, 0) * cflowarray(i, 1))
                abstotal = abstotal + Math.Abs(cflowarray(i, 0) * cflowarray(i, 1))
            Next i
            ' year stays 0 only when the scanned period counts sum to zero.
            If year = 0 Then
                Return "error"
            Else
                Return ""
            End If
        Catch ex As Exception
            Return "error"
        End Try
    End Function


    ''' <summary>
    ''' Runs the same halving search as IRRcalc, started at -2.1/termsvar instead. It reads
    ''' cflowarray and totalvar exactly as IRRcalc left them, already built and sign-normalized, so
    ''' it is only meaningful after IRRcalc has run.
    ''' </summary>
    Private Function IRRcalc2(ByVal termsvar As Integer) As Single
        'this routine will not normally be used. 
        Dim PVvar As Single
        Dim increment As Single
        Dim cashflowdisc As Single
        Dim irrvar As Single
        ' The step begins as half of this start value and ends 25 halvings later at the start
        ' value divided by 2^25.
        irrvar = (-2.1) / termsvar
        increment = irrvar
        If totalvar <> 0 Then
            For i As Integer = 0 To 24
                increment = increment / 2
                PVvar = 0
                For J As Integer = 0 To 250
                    ' Each row is valued and discounted to period 0 the same way as in IRRcalc.
                    cashflowdisc = PV(irrvar, cflowarray(J, 0), cflowarray(J, 1), 0, DueDate.BegOfPeriod)
                    'the payments are discounted using an end of year to integralize period
                    cashflowdisc = cashflowdisc / ((1 + irrvar) ^ (cflowarray(J, 2)))

                    PVvar = PVvar + cashflowdisc
                Next
                If Math.Abs(PVvar) < 0.001 Then
                    Exit For
                ElseIf PVvar > 0 Then
                    irrvar = irrvar - increment
                ElseIf PVvar < 0 Then
                    irrvar = irrvar + increment
                End If
            Next
        End If

        Return (irrvar)
    End Function

    Private Sub ButtonIRR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIRR.Click
        TextBoxResult2.Text = ""
        LabelPeriod.Text = ""
        Dim IRRvar As Single
        ' Periods per year for the chosen compounding; IRRcalc and IRRcalc2 divide their start
        ' rate by it.
        Dim termsvar As Integer = calcterms()
        ' IRRcalc gives a rate per compounding period; multiplying by termsvar gives the nominal
        ' yearly rate, so 0.01 per month times 12 is 12%.
        IRRvar = IRRcalc(termsvar) * termsvar
        ' NaN means IRRcalc has already shown a message or cleared the result.
        If Single.IsNaN(IRRvar) Then Exit Sub
        ' A yearly result beyond plus or minus 300% is searched again with IRRcalc2. If that one
        ' is also beyond 300%, it is shown as a warning with a whole-number percent and a trailing
        ' plus.
        If Math.Abs(IRRvar) > 3 Then
            IRRvar = IRRcalc2(termsvar) * termsvar
            If Math.Abs(IRRvar) > 3 Then
                TextBoxResult2.Text = "Check input data!  " & Format(IRRvar, "####%") & "+"
            Else
                ' The "Percent" format multiplies by 100 and shows two decimals, so 0.1234 shows
                ' as 12.34%.
                TextBoxResult2.Text = "IRR = " & Format(IRRvar, "Percent") & " per annum"
            End If
        Else
            TextBoxResult2.Text = "IRR = " & Format(IRRvar, "Percent") & " per annum"
        End If
    End Sub

    ''' <summary>
    ''' Finds the periodic rate that brings the discounted table to zero. It starts at 2/termsvar
    ''' and moves by a step that halves on each of 25 passes, stopping once |PV| &lt; 0.001. It
    ''' returns NaN on the error and all-one-sign paths, and 0 on the zero-total path.
    ''' </summary>
    Private Function IRRcalc(ByVal termsvar As Integer) As Single
        Dim PVvar As Single
        Dim increment As Double
        Dim cashflowdisc As Single
        Dim sign As Integer = 0
        ' Builds cflowarray, totalvar and abstotal; on the error path any message has already been
        ' shown.
        Dim returnstring As String = createcflowtable()
        If returnstring = "error" Then
            TextBoxResult2.Text = ""
            Return Single.NaN
        ElseIf Math.Abs(totalvar) = abstotal Then
            MessageBox.Show("You must enter at least one negative amount and one positive amount.", "IRR Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Single.NaN
        Else
            ' A net total of zero already balances at a rate of 0.
            If totalvar = 0 Then Return (0)
            ' The amounts are negated when the net total is negative, which leaves the rate as it
            ' is.
            If totalvar < 0 Then
                For i As Integer = 0 To 250
                    cflowarray(i, 1) = cflowarray(i, 1) * (-1)
                Next i
                sign = 1
            End If
            ' With monthly terms the start is 2/12, about 0.1667 per period, and the moves are
            ' then plus or minus 0.0833, 0.0417 and so on.
            Dim irrvar As Single = 2 / termsvar
            increment = irrvar
            If totalvar <> 0 Then
                For i As Integer = 0 To 24
                    increment = increment / 2
                    PVvar = 0
                    For J As Integer = 0 To 250
                        ' Financial.PV with BegOfPeriod values the amount repeated over the row's
                        ' period count as at the row's first period, with the opposite sign.
                        ' Dividing by (1 + rate)^start moves it back to period 0, so PVvar ends up
                        ' as minus the net present value.
                        cashflowdisc = PV(irrvar, cflowarray(J, 0), cflowarray(J, 1), 0, DueDate.BegOfPeriod)
                        'the payments are discounted using an end of year to integralize period
                        cashflowdisc = cashflowdisc / ((1 + irrvar) ^ (cflowarray(J, 2)))

                        PVvar = PVvar + cashflowdisc
                    Next
                    ' Stops once the absolute value of PVvar is under 0.001; otherwise the rate
                    ' after the 25th pass is returned.
                    If Math.Abs(PVvar) < 0.001 Then
                        Exit For
                    ElseIf PVvar > 0 Then
                        irrvar = irrvar - increment
                    ElseIf PVvar < 0 Then
                        irrvar = irrvar + increment
                    End If
                Next
            End If
            Return (irrvar)
        End If
    End Function

    Private Sub ButtonPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPV.Click
        LabelPeriod.Text = ""
        Dim PV As Single
        Dim intvar As Single
        ' Blank or non-numeric text leaves intvar at 0, which is treated as no rate entered.
        If IsNumeric(TextBoxInterest.Text) Then intvar = CType(TextBoxInterest.Text, Single)
        If intvar = 0 Then
            MessageBox.Show("Please enter the interest rate.", "PV Calculation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBoxInterest.Focus()
            Exit Sub
        End If
        TextBoxResult2.Text = ""
        Dim termsvar As Integer = calcterms()

        ' The percent is turned into a fraction. The minus undoes Financial.PV's sign, so positive
        ' amounts show as a positive value.
        PV = -PVCalc(intvar / 100, termsvar)
        If Single.IsNaN(PV) Then Exit Sub
        TextBoxResult2.Text = "Present value = " & Format(PV, "Currency")
    End Sub

    Public Function calcterms() As Integer
        'conversion for compounding
        Dim termsvar As Integer
        If ComboBoxCompounding.SelectedIndex = 2 Then
            termsvar = 1
        ElseIf ComboBoxCompounding.SelectedIndex = 1 Then
            termsvar = 4
        ElseIf ComboBoxCompounding.SelectedIndex = 0 Then
            termsvar = 12
        ElseIf ComboBoxCompounding.SelectedIndex = 3 Then
            If ComboBoxYearDays.SelectedIndex = 0 Then
                termsvar = 365
            ElseIf ComboBoxYearDays.SelectedIndex = 1 Then
                termsvar = 360
            ElseIf ComboBoxYearDays.SelectedIndex = 2 Then
                termsvar = 366
            End If
        End If
        Return (termsvar)
    End Function

    Private Function PVCalc(ByVal intvar As Single, ByVal termsvar As Single) As Single
        Dim PVtotal As Single
        Dim PVvar As Single

        If createcflowtable() = "error" Then
            TextBoxResult2.Text = ""
            Return Single.NaN
        End If

        ' Turns the yearly fraction into a per-period rate, so 0.12 over 12 periods gives 0.01.
        intvar = intvar / termsvar
        For i As Integer = 0 To maxrow
            If cflowarray(i, 0) <> 0 Then
                ' At 0.01, an amount of 100 for 3 periods starting at period 2 gives PV of about
                ' -297.04 at period 2. Dividing by 1.01^2 gives about -291.19 at period 0, which
                ' ButtonPV shows as 291.19.
                PVvar = PV(intvar, cflowarray(i, 0), cflowarray(i, 1), 0, DueDate.BegOfPeriod)
                PVvar = PVvar / ((1 + intvar) ^ (cflowarray(i, 2)))
                PVtotal = PVtotal + PVvar
            End If
        Next
        Return (PVtotal)
    End Function

    Private Sub ButtonFV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFV.Click
        LabelPeriod.Text = ""
        Dim FV As Single
        Dim intvar As Single
        If IsNumeric(TextBoxInterest.Text) Then intvar = CType(TextBoxInterest.Text, Single)
        If intvar = 0 Then
            MessageBox.Show("Please enter the interest rate.", "PV Calculation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBoxInterest.Focus()
            Exit Sub
        End If
        TextBoxResult2.Text = ""

        Dim termsvar As Integer = calcterms()

        ' As with PV, the percent becomes a fraction and the minus undoes Financial.FV's sign.
        FV = -FVCalc(intvar / 100, termsvar)
        If Single.IsNaN(FV) Then Exit Sub
        TextBoxResult2.Text = "Future value = " & Format(FV, "Currency")
    End Sub

    Private Function FVCalc(ByVal intvar As Single, ByVal termsvar As Integer) As Single
        Dim FVtotalyr As Single
        Dim FVvar As Single

        If createcflowtable() = "error" Then
            TextBoxResult2.Text = ""
            Return Single.NaN
        End If

        intvar = intvar / termsvar
        For i As Integer = 0 To maxrow
            If cflowarray(i, 0) <> 0 Then
                ' The running total is first grown over this row's periods, then the row's own
                ' future value is added (end-of-period payments, the Financial.FV default). The
                ' result therefore stands at the end of the last row. At 0.01, two rows of 100 for
                ' one period each give -100, then -100 times 1.01 minus 100 = -201, shown as 201.
                FVtotalyr = FVtotalyr * ((1 + intvar) ^ (cflowarray(i, 0)))
                FVvar = FV(intvar, cflowarray(i, 0), cflowarray(i, 1))
                FVtotalyr = FVtotalyr + FVvar
            End If
        Next
        Return (FVtotalyr)
    End Function

    Private Sub ButtonTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTotal.Click
        Dim returnstring As String
        returnstring = createcflowtable()
        LabelPeriod.Text = ""
        TextBoxResult2.Text = ""
        If returnstring = "error" Then
            TextBoxResult2.Text = ""
        Else
            ' Shows totalvar, the undiscounted sum of count times amount.
            TextBoxResult2.Text = "Total Amount (Net) = " & Format(totalvar, "Currency")
        End If
    End Sub

    Private Sub ButtonClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear2.Click
        'clear cash flow array
        Array.Clear(data_array, 0, data_array.Length)


        ' As in refreshdata, the blanks are not written back into data_array.
        suspendchanges = True
        For i As Integer = 0 To 9
            data1(i).Text = ""
            data2(i).Text = ""
        Next
        suspendchanges = False

        ' maxrow and the scroll offset go back to 0, so the next edit writes to row 0 of the
        ' emptied table.
        maxrow = 0
        VScrollBar1.Value = 0
        LabelPeriod.Text = ""
        TextBoxResult2.Text = ""
    End Sub

    Private Sub TextBoxData1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxData1.Enter
        'get textbox index
        If Array.IndexOf(data1, sender) = -1 Then Exit Sub
        data_index = Array.IndexOf(data1, sender)
        If data_index >= 0 Then
            LabelPeriod.Text = ""
            ' getperiod counts the periods in the rows above the focused table row. With row 0
            ' blank and row 1 set to "3", entering row 2 shows Period: 5.
            LabelPeriod.Text = "Period: " & getperiod(data_index + VScrollBar1.Value)
            ' Points the keypad, the Delete key and the edit menu at this box.
            tb = data1(data_index)
        End If
    End Sub

    Private Sub TextBoxData2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxData2.Enter
        If Array.IndexOf(data2, sender) = -1 Then Exit Sub
        data_index = Array.IndexOf(data2, sender)
        If data_index >= 0 Then
            LabelPeriod.Text = ""
            LabelPeriod.Text = "Period: " & getperiod(data_index + VScrollBar1.Value)
            tb = data2(data_index)
        End If
    End Sub

    Private Sub TextBoxData1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxData1.TextChanged
        If suspendchanges = True Then Exit Sub
        Dim L As Integer = Array.IndexOf(data1, sender)
        If L >= 0 Then
            ' Both typing and keypad edits arrive here, since the keypad writes tb.Text.
            data_array(L + VScrollBar1.Value, 1) = data1(L).Text
            ' maxrow only rises here, even when a box is emptied.
            maxrow = Math.Max(maxrow, L + VScrollBar1.Value)
        End If
    End Sub

    Private Sub TextBoxData2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxData2.TextChanged
        If suspendchanges = True Then Exit Sub
        Dim L As Integer = Array.IndexOf(data2, sender)
        If L >= 0 Then
            data_array(L + VScrollBar1.Value, 0) = data2(L).Text
            maxrow = Math.Max(maxrow, L + VScrollBar1.Value)
        End If
    End Sub

    Private Sub TextBoxData1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxData1.KeyPress
        Dim L As String = CType(e.KeyChar, String)
        ' Amounts accept digits, the separator held in decsep, a minus and backspace (code 8);
        ' every other key is dropped. The position of the minus is not checked.
        If Not IsNumeric(L) And L <> decsep And L <> "-" And Not Asc(L) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxData2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxData2.KeyPress
        Dim L As String = CType(e.KeyChar, String)
        ' Period counts accept only digits and backspace, so typed counts are whole and not
        ' negative.
        If Not IsNumeric(L) And Not Asc(L) = 8 Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Returns the 1-based period at which table row ix starts.
    ''' </summary>
    Public Function getperiod(ByVal ix As Integer) As Integer
        'get period from cflow array
        Dim item As String
        Dim yrvar As Integer
        For i As Integer = 0 To (ix - 1)
            item = data_array(i, 0)
            ' A blank row counts as one period, and a row whose text is not numeric adds nothing.
            If item = "" Then
                yrvar = yrvar + 1
            ElseIf IsNumeric(item) Then
                yrvar = yrvar + CType(data_array(i, 0), Single)
            End If
        Next
        Return (yrvar + 1)
    End Function

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        'copy table to clipboard
        Try
            Dim CharString As String = ""
            Dim i, j, k As Integer
            Application.DoEvents()
            ' Finds the last row with either column filled, scanning down from row 249. If there
            ' is none, j stays 0 and only row 0 is copied.
            For i = (data_array.GetUpperBound(0) - 1) To 0 Step -1
                If data_array(i, 0) <> "" Or data_array(i, 1) <> "" Then
                    j = i
                    Exit For
                End If
            Next i
            For k = 0 To j
                ' Writes one line per row: the period count, a tab, then the amount, in
                ' data_array's column order.
                CharString = CharString & data_array(k, 0) & vbTab & data_array(k, 1) & vbCrLf
            Next k

            ' Passing True keeps the text on the clipboard after the program exits.
            Clipboard.SetDataObject(CharString, True)
            MessageBox.Show("The data table has been copied to the clipboard.", "Clipboard", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    Private Sub FormFinance2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 510
        Me.Height = 380
        Me.Left = 0
        Me.Top = 68
        ' The design-time controls stay hidden; the handlers wired to them are reused by
        ' AddHandler below.
        ButtonNr.Visible = False
        TextBoxData1.Visible = False
        TextBoxData2.Visible = False
        VScrollBar1.Top = 0

        ComboBoxCompounding.Items.Add("Compounded monthly")
        ComboBoxCompounding.Items.Add("Compounded quarterly")
        ComboBoxCompounding.Items.Add("Compounded annually")
        ComboBoxCompounding.Items.Add("Compounded daily")
        ComboBoxCompounding.SelectedIndex = 0
        ComboBoxYearDays.Items.Add("365 days in year")
        ComboBoxYearDays.Items.Add("360 days in year")
        ComboBoxYearDays.Items.Add("366 days in year")
        ComboBoxYearDays.SelectedIndex = 0
        ' Creates ten rows 20 pixels apart inside PanelData: an 80-pixel amount box at x 0 and a
        ' 40-pixel period box at x 80.
        For i As Integer = 0 To 9

            'add dynamic textboxes
            data1(i) = New TextBox
            data1(i).Width = 80
            data1(i).Height = 20
            data1(i).Left = 0
            data1(i).Top = (i * 20)
            data1(i).Show()
            PanelData.Controls.Add(data1(i))
            data2(i) = New TextBox
            data2(i).Width = 40
            data2(i).Height = 20
            data2(i).Left = 80
            data2(i).Top = (i * 20)
            data2(i).Show()
            PanelData.Controls.Add(data2(i))
            AddHandler data1(i).Enter, AddressOf TextBoxData1_Enter
            AddHandler data2(i).Enter, AddressOf TextBoxData2_Enter
            AddHandler data1(i).TextChanged, AddressOf TextBoxData1_TextChanged
            AddHandler data2(i).TextChanged, AddressOf TextBoxData2_TextChanged
            AddHandler data1(i).KeyPress, AddressOf TextBoxData1_KeyPress
            AddHandler data2(i).KeyPress, AddressOf TextBoxData2_KeyPress
            AddHandler data1(i).KeyDown, AddressOf TextBoxData1_KeyDown
            AddHandler data2(i).KeyDown, AddressOf TextBoxData2_KeyDown
        Next

        Dim buttonWidth As Integer
        Dim topMargin, leftMargin As Integer
        ' Keys sit in 46-pixel cells as 44-pixel boxes, leaving a 2-pixel gap; five rows of three
        ' fit the 149 by 240 panel.
        buttonWidth = 46
        topMargin = 6
        leftMargin = 6
        Panel1.Width = 149
        Panel1.Height = 240
        'make pictureboxes
        For i As Integer = 0 To 14
            b(i) = New PictureBox
            b(i).SizeMode = PictureBoxSizeMode.Normal
            b(i).BackColor = Color.Black
            Select Case i
                Case 0
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + (buttonWidth * 3)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 1
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + (buttonWidth * 2)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))

                Case 2
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + (buttonWidth * 2)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))

                Case 3
                    b(i).Left = leftMargin + (buttonWidth * 2)
                    b(i).Top = topMargin + (buttonWidth * 2)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 4
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + (buttonWidth * 1)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))

                Case 5
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + (buttonWidth * 1)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))

                Case 6
                    b(i).Left = leftMargin + (buttonWidth * 2)
                    b(i).Top = topMargin + (buttonWidth * 1)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 7
                    b(i).Left = leftMargin
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 8
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                Case 9
                    b(i).Left = leftMargin + (buttonWidth * 2)
                    b(i).Top = topMargin
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(i)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                ' Box 10 empties tb in the keypad handler.
                Case 10
                    b(i).Left = leftMargin + buttonWidth
                    b(i).Top = topMargin + (buttonWidth * 4)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(17)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                ' backspace key
                Case 11
                    b(i).Left = leftMargin
                    b(i).Top = topMargin + (buttonWidth * 4)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(18)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                'decimal key
                Case 12
                    b(i).Left = leftMargin + (buttonWidth * 1)
                    b(i).Top = topMargin + (buttonWidth * 3)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(10)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                ' minus key (a -sign)
                Case 13
                    b(i).Left = leftMargin + (buttonWidth * 2)
                    b(i).Top = topMargin + (buttonWidth * 3)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(25)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
                ' Box 14 sends a Tab key in the keypad handler.
                Case 14
                    b(i).Left = leftMargin + (buttonWidth * 2)
                    b(i).Top = topMargin + (buttonWidth * 4)
                    b(i).Width = buttonWidth - 2
                    b(i).Height = buttonWidth - 2
                    b(i).Image = frmCalculator.ImageList2.Images(27)
                    b(i).Visible = True
                    Panel1.Controls.Add(b(i))
            End Select
            ' All keys share one MouseDown handler, which tells them apart by array index.
            AddHandler b(i).MouseDown, AddressOf ButtonNr_Mousedown
        Next i
    End Sub

    Private Sub ButtonNr_Mousedown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNr.MouseDown
        'put number into textbox. ref. via buttons array 
        Try
            ' The key is the box's index in b; keys 0-9 append their own index as text.
            Dim num As Integer = Array.IndexOf(b, sender)
            b(num).BorderStyle = BorderStyle.None
            Application.DoEvents()
            If num = 10 Then
                tb.Text = ""
            ElseIf num = 11 Then
                If tb.Text <> "" Then
                    tb.Text = tb.Text.Substring(0, tb.Text.Length - 1)
                End If
            ElseIf num = 12 Then
                ' A separator is added only if the text has none yet.
                If tb.Text.IndexOf(decsep) = -1 Then tb.Text = tb.Text + decsep
            ElseIf num = 13 Then
                ' The minus is added only to an empty box, so it can only lead.
                If tb.Text = "" Then tb.Text = "-"

            ElseIf num = 14 Then
                'send a "tab" keypress event to the active control
                My.Computer.Keyboard.SendKeys("{TAB}")
            Else
                tb.Text = tb.Text + CType(num, String)
            End If
            ' Moves the caret to the end and returns focus to tb so that typing continues there.
            tb.SelectionStart = tb.TextLength
            tb.Focus()
        Catch
            ' Any failure, such as tb still being Nothing before a box is entered, only beeps.
            Beep()
        End Try
    End Sub

    Private Sub TextBoxInterest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxInterest.Click
        'set tb to interest 
        tb = TextBoxInterest
    End Sub

    Private Sub TextBoxInterest_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxInterest.KeyDown
        ' Delete empties the whole box rather than one character.
        If e.KeyCode = Keys.Delete Then TextBoxInterest.Text = ""
    End Sub

    Private Sub TextBoxInterest_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxInterest.KeyPress
        Dim L As String = CType(e.KeyChar, String)
        If Not IsNumeric(L) And L <> decsep And L <> "-" And Not Asc(L) = 8 Then
            e.Handled = True
        End If
    End Sub

    Private Sub ButtonDeleteRow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        'delete any highlighted row 
        For i As Integer = (data_index + VScrollBar1.Value) To (cflowarray.GetUpperBound(0) - 1)
            data_array(i, 0) = data_array(i + 1, 0)
            data_array(i, 1) = data_array(i + 1, 1)
        Next i
        refreshdata()
        ' maxrow becomes the last non-empty row below 250; if all those rows are empty, it keeps
        ' its old value.
        For i As Integer = (data_array.GetUpperBound(0) - 1) To 0 Step -1
            If data_array(i, 0) <> "" Or data_array(i, 1) <> "" Then
                maxrow = i
                Exit For
            End If
        Next i
        LabelPeriod.Text = ""
        TextBoxResult2.Text = ""
    End Sub

    Private Sub UndoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem2.Click
        Try
            ' Uses tb's own undo buffer; the Catch covers tb being Nothing.
            If tb.CanUndo Then
                tb.Undo()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CutToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        'cut from textbox
        Try
            If tb.SelectedText <> "" Then
                Dim thetext As String
                Dim thestart As Integer
                Dim thelength As Integer
                thetext = tb.SelectedText
                ' Passing False keeps the text on the clipboard only while the program runs.
                Clipboard.SetDataObject(thetext, False)
                thestart = tb.SelectionStart
                thelength = tb.SelectionLength
                ' Rebuilds the text without the selection and puts the caret where the selection
                ' began. For a data box, TextChanged then stores the shortened value.
                tb.Text = tb.Text.Substring(0, thestart) + tb.Text.Substring(thestart + thelength)
                tb.SelectionStart = thestart
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        'copy from textbox
        Try
            If tb.SelectedText <> "" Then
                Dim thetext As String
                thetext = tb.SelectedText
                Clipboard.SetDataObject(thetext, False)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click
        Try
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
                Dim s As String, L As Integer
                s = Clipboard.GetDataObject().GetData(DataFormats.Text)
                L = tb.SelectionStart
                ' Only text that IsNumeric accepts is pasted, and it is inserted at the caret
                ' without replacing any selection.
                If IsNumeric(s) Then
                    tb.Text = tb.Text.Substring(0, L) + s + tb.Text.Substring(L)
                    tb.SelectionStart = L + s.Length
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxData1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxData1.KeyDown
        ' Delete empties tb, which the Enter handlers point at the focused row box.
        If e.KeyCode = Keys.Delete Then tb.Text = ""
    End Sub

    Private Sub TextBoxData2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxData2.KeyDown
        If e.KeyCode = Keys.Delete Then tb.Text = ""
    End Sub

End Class
