' Runs a cash-flow grid with ten visible rows of amount and period-count boxes that scroll over
' data_array, and edits are written back to it at the scrolled row. createcflowtable turns
' data_array into the numeric cflowarray (count, amount, periods before the row) plus the totals
' totalvar and abstotal, and the IRR, PV, FV and Total buttons each rebuild it before working. IRR
' is found by a halving step search over a periodic rate, first over positive rates and then, if
' the annual result is over 300%, over negative ones with IRRcalc2, which reuses the table IRRcalc
' left behind. refreshdata and ButtonClear2 raise suspendchanges while filling the boxes, so the
' TextChanged handlers do not write back. A separate set of five fields enables Button0 to Button4
' according to which of those fields are filled.
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Linq
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Re-run on each field change. All five buttons are first disabled, so only the Select case
    ''' matching the exact set of filled fields turns any back on. A mask not listed, including 31
    ''' with all five filled or 0 with none, leaves every button disabled. Example: Field0, Field2
    ''' and Field3 filled give 1+4+8 = 13, which enables Button4 and Button1.
    ''' </summary>
    Private Sub enable()
        'CF Buttons usage
        '100% IRR,PV,FV,NET(Total)
        'Rest do not calculate

        Button0.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button4.Enabled = False
        ' Starts at 0 on each call, so the first test can assign 1 rather than add it and still
        ' set the right bit.
        Dim mask As Integer
        ' Each non-blank field sets one bit: Field0=1, Field1=2, Field2=4, Field3=8, Field4=16, so
        ' mask runs from 0 to 31.
        If Field0.Text.Trim <> "" Then mask = 1
        If Field1.Text.Trim <> "" Then mask = mask + 2
        If Field2.Text.Trim <> "" Then mask = mask + 4
        If Field3.Text.Trim <> "" Then mask = mask + 8
        If Field4.Text.Trim <> "" Then mask = mask + 16

        ' The filled sets are: 19 (Field0,1,4), 13 (Field0,2,3), 7 (Field0,1,2), 11 (Field0,1,3),
        ' 21 (Field0,2,4), 26 (Field1,3,4), 28 (Field2,3,4), 25 (Field0,3,4), 30 (Field1-4),
        ' 14 (Field1,2,3), 15 (Field0-3).
        Select Case mask

            Case 19
                Button3.Enabled = True


            Case 13
                Button4.Enabled = True
                Button1.Enabled = True

            Case 7
                Button3.Enabled = True

            Case 11
                Button4.Enabled = True
                Button2.Enabled = True


            Case 21
                Button3.Enabled = True

            Case 26
                Button0.Enabled = True


            Case 28
                Button0.Enabled = True

            Case 25
                Button1.Enabled = True
                Button2.Enabled = True

            Case 30
                Button0.Enabled = True

            Case 14
                Button0.Enabled = True

            Case 15
                Button4.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Click is handled as well as Enter because Enter is not raised again while the field already
    ''' has focus, so clicking back into it still assigns it to tb.
    ''' </summary>
    Private Sub Field0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field0.Click
        tb = Field0

    End Sub

    Private Sub Field0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field0.TextChanged
        ' A lone character is trimmed; when Trim removes a lone space, TextChanged is raised again
        ' with an empty field. Buttons are re-evaluated on every change, as pasted or filled-in text
        ' can turn a field non-blank several characters at a time.
        If Field0.Text.Length < 2 Then
            Field0.Text = Field0.Text.Trim


        End If
        enable()
    End Sub


    Private Sub Field1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field1.Click
        tb = Field1
    End Sub

    ''' <summary>
    ''' Same trim-then-recheck pattern as Field0; trimming a lone space re-raises this handler, so
    ''' enable runs twice in that case.
    ''' </summary>
    Private Sub Field1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field1.TextChanged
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



    Private Sub TextBoxTotal_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTotal.Enter
        tb = TextBoxTotal
    End Sub

    Private Sub TextBoxResult_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxResult.Enter
        tb = TextBoxResult
    End Sub

    Private Sub Field0_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field0.Enter
        tb = Field0
    End Sub

    Private Sub Field1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field1.Enter
        tb = Field1
    End Sub

    Private Sub Field2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field2.Enter
        tb = Field2
    End Sub

    Private Sub Field3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field3.Enter
        tb = Field3
    End Sub

    Private Sub Field4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Field4.Enter
        tb = Field4
    End Sub

    ''' <summary>
    ''' The memory boxes join the same tracking, so whichever box was entered last is the one left
    ''' in tb.
    ''' </summary>
    Private Sub TextBoxMemory1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMemory1.Enter
        tb = TextBoxMemory1
    End Sub

    Private Sub TextBoxMemory2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMemory2.Enter
        tb = TextBoxMemory2
    End Sub

    Private Sub TextBoxMemory3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMemory3.Enter
        tb = TextBoxMemory3
    End Sub

    ''' <summary>
    ''' Removes the grid row last entered: data_index is its visible row from the Enter handlers,
    ''' and adding the scroll value gives its row in data_array. Rows below it move up one and
    ''' refreshdata redraws the ten visible rows. maxrow is then recomputed as the last row with a
    ''' non-blank count or amount; if every row is blank, maxrow keeps its old value.
    ''' </summary>
    Private Sub ButtonDeleterow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDeleteRow.Click
        Dim i, h As Integer

        h = data_index + VScrollBar1.Value
        For i = h To cflowarray.GetUpperBound(0) - 1
            data_array(i, 0) = data_array(i + 1, 0)
            data_array(i, 1) = data_array(i + 1, 1)
        Next
        refreshdata()

        For i = data_array.GetUpperBound(0) - 1 To 0 Step -1

            ' Array.Clear leaves cells as Nothing, and VB's string comparison treats Nothing as
            ' equal to "", so cleared cells count as blank here.
            If data_array(i, 0) <> "" Or data_array(i, 1) <> "" Then
                maxrow = i
                Exit For
            End If
        Next

        ' The period label and result are cleared because they describe rows that have now
        ' shifted.
        LabelPeriod.Text = ""
        TextBoxResult2.Text = ""

    End Sub

    ''' <summary>
    ''' Opens a blank row at the current grid row by moving rows from there down by one; whatever
    ''' sat in the last row at cflowarray's upper bound is overwritten. Any exception is swallowed,
    ''' leaving the rows as far as they had been shifted.
    ''' </summary>
    Private Sub Buttoninsertrow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInsertRow.Click
        Try


            If maxrow > 245 Then
                Beep()
                Exit Sub
            End If

            Dim i, h As Integer
            h = cflowarray.GetUpperBound(0)

            ' Runs from the bottom upward so each row is copied before it is overwritten. Example:
            ' with the current row at 3, row 4 takes row 3 and then row 3 is blanked.
            For i = h To data_index + VScrollBar1.Value + 1 Step -1
                data_array(i, 0) = data_array(i - 1, 0)
                data_array(i, 1) = data_array(i - 1, 1)
            Next
            data_array(data_index + VScrollBar1.Value, 0) = ""
            data_array(data_index + VScrollBar1.Value, 1) = ""

            refreshdata()
            ' The last used row has moved down one, so maxrow follows it.
            maxrow = maxrow + 1
            LabelPeriod.Text = ""
            TextBoxResult2.Text = ""

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Only user scrolling raises Scroll. The grid is redrawn from data_array at the new offset,
    ''' and edits already written back are kept.
    ''' </summary>
    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll


        refreshdata()

    End Sub

    ''' <summary>
    ''' Shows data_array rows Value to Value+9 in the ten box pairs: data1 holds the amount (column
    ''' 1) and data2 the count (column 0). suspendchanges keeps the TextChanged handlers from
    ''' writing these values back, which would also push maxrow up to the last visible row.
    ''' </summary>
    Public Sub refreshdata()
        Dim i As Integer

        Try
            suspendchanges = True
            For i = 0 To 9 Step 1
                data1(i).Text = ""

                data2(i).Text = ""

                ' A Nothing cell shows as an empty box.
                data1(i).Text = data_array(i + VScrollBar1.Value, 1)

                data2(i).Text = data_array(i + VScrollBar1.Value, 0)

            Next
            suspendchanges = False
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Builds cflowarray from data_array rows 0 to maxrow+1. That last row is past the last used
    ''' one, so it stays blank and becomes one period of amount 0. Column 0 is the period count
    ''' (blank means 1), column 1 the amount, and column 2 the number of periods before the row.
    ''' Returns "error" on a count of "0", on text that cannot convert, or when counts sum to zero;
    ''' otherwise it returns an empty string.
    ''' </summary>
    Private Function createcflowtable() As String

        Dim i As Integer
        Dim llimit As Integer
        Dim termsiterate As Single

        Try
            totalvar = 0
            abstotal = 0
            ' Rows past maxrow+1 stay 0 after the clear, and a zero count makes PV give 0, so the
            ' IRR loops over rows 0 to 250 add nothing for them.
            Array.Clear(cflowarray, 0, cflowarray.Length)

            llimit = 0
            For i = 0 To maxrow + 1 Step 1

                If data_array(i, 0) = "" Then
                    cflowarray(i, 0) = 1
                    termsiterate = 1
                ElseIf data_array(i, 0) = "0" Then
                    MessageBox.Show("Periods value must not be a zero.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return "error"
                Else
                    ' Non-numeric count or amount text fails the implicit conversion, and the
                    ' Catch returns "error" without a message.
                    cflowarray(i, 0) = data_array(i, 0)
                    termsiterate = data_array(i, 0)
                End If
                ' A blank amount, such as a cleared cell or an inserted row, stays 0.
                If data_array(i, 1) <> "" Then cflowarray(i, 1) = data_array(i, 1)
                llimit = llimit + termsiterate

                ' Example: counts 1, 3, 2 give offsets 0, 1, 4 and a final llimit of 6.
                cflowarray(i, 2) = llimit - termsiterate

                ' totalvar is the undiscounted net of count × amount for each row.
                totalvar = totalvar + (cflowarray(i, 0) * cflowarray(i, 1))
                ' abstotal equals |totalvar| only when all count×amount products share one sign;
                ' IRRcalc uses this to demand mixed signs.
                abstotal = abstotal + Math.Abs(cflowarray(i, 0) * cflowarray(i, 1))

            Next
            ' llimit is 0 only when counts cancel out. Example: a count of -1 on row 0 with maxrow
            ' 0 is followed by the blank row 1 counting 1.
            If llimit = 0 Then
                Return "error"
            Else
                Return ""
            End If

        Catch ex As Exception
            Return "error"

        End Try

    End Function

    ''' <summary>
    ''' Runs the same search as IRRcalc but over negative rates. It starts at -2.1/termsvar with a
    ''' negative step, so pay &gt; 0 moves the rate up and pay &lt; 0 moves it down, the reverse of
    ''' IRRcalc. The 25 halved steps add up to just under 2.1/termsvar, which keeps the result
    ''' between about -4.2/termsvar and 0. It rebuilds nothing: it uses cflowarray and totalvar as
    ''' IRRcalc left them, with amounts flipped when the net was negative, so it must follow an
    ''' IRRcalc call.
    ''' </summary>
    Private Function IRRcalc2(ByVal termsvar As Integer) As Single

        Dim pay As Single
        Dim Count1 As Integer
        Dim xincrement As Single
        Dim irrvar2 As Single
        Dim result As Single
        Dim getres As Integer

        ' Example: monthly terms give a start of -0.175 and a first step of -0.0875 after halving.
        xincrement = -2.1 / termsvar
        irrvar2 = xincrement

        If totalvar <> 0 Then
            For getres = 0 To 24 Step 1
                xincrement = xincrement / 2
                pay = 0
                For Count1 = 0 To 250 Step 1
                    result = PV(irrvar2, cflowarray(Count1, 0), cflowarray(Count1, 1), 0, DueDate.BegOfPeriod)
                    result = result / (1 + irrvar2) ^ cflowarray(Count1, 2)
                    pay = pay + result
                Next

                If Math.Abs(pay) < 0.001 Then
                    Exit For

                ElseIf pay > 0 Then
                    irrvar2 = irrvar2 - xincrement
                ElseIf pay < 0 Then
                    irrvar2 = irrvar2 + xincrement
                End If

            Next
        End If

        Return irrvar2
    End Function

    ''' <summary>
    ''' The periodic rate is multiplied by periods per year to give a nominal annual rate. IRRcalc
    ''' stays between 0 and about 4/interimterms per period, about 0% to 400% a year. A result over
    ''' 300% in size therefore sends the search to IRRcalc2, and if that also lands beyond 300% the
    ''' rate is shown with the "Check input data!" text.
    ''' </summary>
    Private Sub ButtonIRR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIRR.Click
        Dim interimterms As Integer
        Dim irrvar As Single

        TextBoxResult2.Text = ""
        LabelPeriod.Text = ""

        interimterms = calcterms()
        irrvar = IRRcalc(interimterms) * interimterms
        ' NaN times the count stays NaN, so a table error or single-sign input ends here with only
        ' whatever message IRRcalc or createcflowtable already showed.
        If Single.IsNaN(irrvar) Then Exit Sub
        If Math.Abs(irrvar) > 3 Then
            irrvar = IRRcalc2(interimterms) * interimterms
            If Math.Abs(irrvar) > 3 Then

                TextBoxResult2.Text = "Check input data!  " & Format(irrvar, "####%") & "+"
            Else
                TextBoxResult2.Text = "IRR = " & Format(irrvar, "Percent") & " per annum"
            End If
        Else


            TextBoxResult2.Text = "IRR = " & Format(irrvar, "Percent") & " per annum"
        End If

    End Sub

    ''' <summary>
    ''' Finds the periodic rate at which the discounted flows net to zero, in 25 halving steps or
    ''' until |pay| &lt; 0.001. Returns NaN on a table error and on single-sign flows, and 0 when the
    ''' net total is zero.
    ''' </summary>
    Private Function IRRcalc(ByVal termsvar As Integer) As Single

        Dim pay As Single
        Dim Count1 As Integer, count As Integer
        Dim increment As Double
        Dim irrvar As Single
        Dim result As Single
        Dim calcerror As String
        Dim negins As Integer = 0

        'Create Cashflow table
        calcerror = createcflowtable()
        If calcerror = "error" Then

            TextBoxResult2.Text = ""
            Return Single.NaN 'no result
            'at least one negative and one positive
        ElseIf Math.Abs(totalvar) = abstotal Then
            MessageBox.Show("You must enter at least one negative amount and one positive amount.", "IRR Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Single.NaN 'no result

            'Initialise irr when zero net result
        ElseIf totalvar = 0 Then
            ' A zero undiscounted net means a zero rate already balances the flows. This branch
            ' falls through to the end of the function, whose default Single return is also 0.
            irrvar = 0
        Else

            'Initialize irr
            If totalvar < 0 Then
                ' VB's PV returns the negated present value, so pay is minus the discounted net.
                ' Flipping every amount leaves the balancing rate unchanged and makes pay negative
                ' at a zero rate. totalvar itself keeps its sign.
                For Count1 = 0 To 250 Step 1
                    cflowarray(Count1, 1) = cflowarray(Count1, 1) * -1
                Next
                negins = 1
            End If

            ' Example: monthly terms give irrvar 2/12 ≈ 0.1667 and a first step of 1/12 after
            ' halving; the steps add up to under 2/12, so the rate stays between 0 and 4/12.
            irrvar = 2 / termsvar
            increment = irrvar

            'Cash flow exists calculate
            If totalvar <> 0 Then


                'Main part
                For count = 0 To 24 Step 1
                    increment = increment / 2
                    pay = 0

                    For Count1 = 0 To 250 Step 1
                        ' Each row is treated as an annuity-due of count payments of its amount
                        ' and is then discounted back by its offset. With counts 1 and 3, the
                        ' second row's payments fall at periods 1, 2 and 3.
                        result = PV(irrvar, cflowarray(Count1, 0), cflowarray(Count1, 1), 0, DueDate.BegOfPeriod)
                        result = result / (1 + irrvar) ^ cflowarray(Count1, 2)
                        pay = pay + result
                    Next

                    ' Stops early once |pay| < 0.001. Otherwise all 25 halvings run and the last
                    ' rate is returned whether or not pay reached zero.
                    If Math.Abs(pay) < 0.001 Then
                        Exit For

                    ElseIf pay > 0 Then
                        irrvar = irrvar - increment
                    ElseIf pay < 0 Then
                        irrvar = irrvar + increment
                    End If

                Next
            End If

            Return irrvar
        End If
    End Function

    Private Sub ButtonPV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPV.Click
        Dim resvar As Single
        Dim my_int As Single
        Dim numberofterms As Integer

        LabelPeriod.Text = ""
        ' The box is read as an annual percentage. Blank, non-numeric or 0 leaves my_int at 0 and
        ' asks for a rate instead. Example: 12 with monthly terms becomes 0.12 below and 0.01 per
        ' period in PVCalc.
        If IsNumeric(TextBoxInterest.Text) Then my_int = CSng(TextBoxInterest.Text)
        If my_int = 0 Then
            MessageBox.Show("Please enter the interest rate.", "PV Calculation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBoxInterest.Focus()
            Exit Sub
        End If

        TextBoxResult2.Text = ""
        numberofterms = calcterms()
        ' Negated because VB's PV gives present values with the opposite sign to the payments.
        resvar = -PVCalc(my_int / 100, numberofterms)
        If Single.IsNaN(resvar) Then Exit Sub
        TextBoxResult2.Text = "Present value = " & Format(resvar, "Currency")

    End Sub

    ''' <summary>
    ''' Maps the compounding choice to periods per year: index 0 gives 12, 1 gives 4, 2 gives 1, and
    ''' 3 gives 365, 360 or 366 by the year-days choice. Any other selection, including none, falls
    ''' off the end and returns the default 0.
    ''' </summary>
    Public Function calcterms() As Integer

        If ComboBoxCompounding.SelectedIndex = 2 Then
            Return 1
        ElseIf ComboBoxCompounding.SelectedIndex = 1 Then
            Return 4
        ElseIf ComboBoxCompounding.SelectedIndex = 0 Then
            Return 12
        ElseIf ComboBoxCompounding.SelectedIndex = 3 Then
            If ComboBoxYearDays.SelectedIndex = 0 Then
                Return 365
            ElseIf ComboBoxYearDays.SelectedIndex = 1 Then
                Return 360
            ElseIf ComboBoxYearDays.SelectedIndex = 2 Then
                Return 366
            End If
        End If
    End Function

    ''' <summary>
    ''' Sums each row's present value at the periodic rate intvar/termsvar, using IRRcalc's
    ''' annuity-due-then-discount step, over rows 0 to maxrow only. Zero-count rows are skipped.
    ''' </summary>
    Private Function PVCalc(ByVal intvar As Single, ByVal termsvar As Single) As Single

        Dim pvvar As Single
        Dim result As Single
        Dim cflow_error As String

        'Create Cashflow table
        cflow_error = createcflowtable()
        If cflow_error = "error" Then
            TextBoxResult2.Text = ""
            Return Single.NaN 'no result
        End If

        intvar = intvar / termsvar

        For i = 0 To maxrow Step 1

            If cflowarray(i, 0) <> 0 Then
                result = PV(intvar, cflowarray(i, 0), cflowarray(i, 1), 0, DueDate.BegOfPeriod)
                result = result / (1 + intvar) ^ cflowarray(i, 2)
                pvvar = pvvar + result
            End If
        Next
        Return pvvar


    End Function

    Private Sub ButtonFV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFV.Click
        Dim resvar As Single
        Dim my_int As Single
        Dim numberofterms As Integer

        LabelPeriod.Text = ""
        If IsNumeric(TextBoxInterest.Text) Then my_int = CSng(TextBoxInterest.Text)
        If my_int = 0 Then
            MessageBox.Show("Please enter the interest rate.", "PV Calculation", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            TextBoxInterest.Focus()
            Exit Sub
        End If

        TextBoxResult2.Text = ""
        numberofterms = calcterms()
        resvar = -FVCalc(my_int / 100, numberofterms)
        If Single.IsNaN(resvar) Then Exit Sub
        TextBoxResult2.Text = "Future value = " & Format(resvar, "Currency")
    End Sub

    ''' <summary>
    ''' Rolls a running value forward row by row. The total so far grows by (1+r)^count across the
    ''' row's periods, then the row's own payments at period ends are added, giving the value at the
    ''' end of row maxrow. Example at r = 0.01: count 2 of 100 gives -201, then count 1 of 50 gives
    ''' -201 × 1.01 - 50 = -253.01, which the button shows as 253.01.
    ''' </summary>
    Private Function FVCalc(ByVal intvar As Single, ByVal termsvar As Integer) As Single

        Dim fvvar As Single
        Dim result As Single
        Dim cflow_error As String

        'Create Cashflow table
        cflow_error = createcflowtable()
        If cflow_error = "error" Then
            TextBoxResult2.Text = ""
            Return Single.NaN 'no result
        End If

        intvar = intvar / termsvar

        For i = 0 To maxrow Step 1
            If cflowarray(i, 0) <> 0 Then
                fvvar = fvvar * (1 + intvar) ^ cflowarray(i, 0)
                result = FV(intvar, cflowarray(i, 0), cflowarray(i, 1), 0, DueDate.EndOfPeriod)
                fvvar = fvvar + result

            End If

        Next
        Return fvvar

    End Function

    ''' <summary>
    ''' Shows totalvar, the undiscounted sum of count × amount over rows 0 to maxrow+1. Example: 2
    ''' periods of -100 and 3 of 80 give 40. On error the result stays blank, after any message
    ''' createcflowtable showed.
    ''' </summary>
    Private Sub ButtonTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTotal.Click
        Dim cflow_error As String

        'Create Cashflow table
        cflow_error = createcflowtable()
        LabelPeriod.Text = ""
        TextBoxResult2.Text = ""
        If cflow_error = "error" Then
            TextBoxResult2.Text = ""

        Else
            TextBoxResult2.Text = "Total Amount (Net) = " & Format(totalvar, "Currency")

        End If
    End Sub

    ''' <summary>
    ''' The sender is looked up in data1, so any box outside that array is ignored. data_index keeps
    ''' the visible row for the insert and delete buttons. The label shows that row's first period
    ''' from getperiod at the current scroll offset.
    ''' </summary>
    Private Sub TextBoxData1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxData1.Enter
        If Array.IndexOf(data1, sender) = -1 Then Exit Sub
        data_index = Array.IndexOf(data1, sender)

        If data_index >= 0 Then
            LabelPeriod.Text = ""
            LabelPeriod.Text = "Period: " & getperiod(data_index + VScrollBar1.Value)
            tb = data1(data_index)
        End If
    End Sub

    Private Sub TextBoxData2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxData2.Enter
        If Array.IndexOf(data2, sender) = -1 Then Exit Sub
        data_index = Array.IndexOf(data2, sender)


        If data_index >= 0 Then
            LabelPeriod.Text = ""

            LabelPeriod.Text = "Period: " & getperiod(data_index + VScrollBar1.Value)
            tb = data2(data_index)
        End If

    End Sub

    Private Sub ButtonClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClear2.Click
        'clear textfields and data_array
        Dim i As Integer

        Array.Clear(data_array, 0, data_array.Length)

        ' The flag keeps TextChanged from writing the blanks back into data_array, where an empty
        ' amount would fail to convert in createcflowtable.
        suspendchanges = True
        For i = 0 To 9
            data1(i).Text = ""
            data2(i).Text = ""
        Next
        suspendchanges = False

        ' maxrow is reset by hand because the TextChanged handlers only ever raise it.
        maxrow = 0
        ' Setting Value from code does not raise Scroll, so refreshdata is not called; the boxes
        ' were blanked above and already match the cleared array.
        VScrollBar1.Value = 0
        LabelPeriod.Text = ""
        TextBoxResult2.Text = ""

    End Sub

    ''' <summary>
    ''' First period number of row ix: 1 plus the counts of earlier rows, a blank counting as 1.
    ''' Example: counts 1, 3 put row 2 at period 5. Non-numeric text adds no periods.
    ''' </summary>
    Public Function getperiod(ByVal ix As Integer) As Integer
        Dim datas As String
        Dim n As Integer

        For i = 0 To ix - 1

            datas = data_array(i, 0)
            If datas = "" Then
                n = n + 1

            ElseIf IsNumeric(datas) Then
                ' The Single sum is stored back into Integer n with banker's rounding at each
                ' step. Example: a count of 2.5 adds 2, while 3.5 adds 4.
                n = n + CSng(data_array(i, 0))
            End If
        Next

        Return n + 1

    End Function


    ''' <summary>
    ''' Writes an amount edit into column 1 of data_array at the scrolled row. maxrow only grows
    ''' here, so clearing the last used row's boxes does not lower it.
    ''' </summary>
    Private Sub TextBoxData1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxData1.TextChanged
        Dim i As Integer

        If suspendchanges = True Then Exit Sub

        i = Array.IndexOf(data1, sender)
        If i >= 0 Then

            data_array(i + VScrollBar1.Value, 1) = data1(i).Text
            maxrow = Math.Max(maxrow, i + VScrollBar1.Value)
        End If
    End Sub

    ''' <summary>
    ''' Writes a count edit into column 0 at the scrolled row, raising maxrow the same way as the
    ''' amount handler.
    ''' </summary>
    Private Sub TextBoxData2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxData2.TextChanged
        Dim i As Integer


        If suspendchanges = True Then Exit Sub
        i = Array.IndexOf(data2, sender)

        If i >= 0 Then
            data_array(i + VScrollBar1.Value, 0) = data2(i).Text
            maxrow = Math.Max(maxrow, i + VScrollBar1.Value)
        End If

    End Sub

End Class
