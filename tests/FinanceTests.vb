''' <summary>
''' Time-value calculations: FormFinance (job 16) and Form1's Finance page (job 11). Fields are rate
''' % a year, PV, FV, periods and PMT; the expected amounts are the annuity formulas worked out.
''' </summary>
Public Class FinanceTests
    ''' <summary>
    ''' Empties the five fields, then types each value a character at a time, so each field's
    ''' TextChanged handler sees it as typing does.
    ''' </summary>
    Private Shared Sub Fill(ByVal fields() As TextBox, ByVal ParamArray values() As String)
        For i = 0 To 4
            fields(i).Text = ""
        Next
        For i = 0 To 4
            For Each c In values(i)
                fields(i).Text &= c
            Next
        Next
    End Sub

    Private Shared Function Fields(ByVal f As FormFinance) As TextBox()
        Return New TextBox() {f.Field0, f.Field1, f.Field2, f.Field3, f.Field4}
    End Function

    Private Shared Function Fields(ByVal f As Form1) As TextBox()
        Return New TextBox() {f.Field0, f.Field1, f.Field2, f.Field3, f.Field4}
    End Function

    Private Shared Function Finance() As FormFinance
        Start().ButtonMenuFinance.PerformClick()
        Return frmFinance
    End Function

    Public Sub PaymentForLoanMonthly()
        Dim f = Finance()
        ' 50000 * 0.00625 / (1 - 1.00625^-240) = 402.80
        Fill(Fields(f), "7.5", "50000", "", "240", "")
        f.Button4.PerformClick()
        Expect("Payment per Month = $402.80", f.TextBoxResult.Text)
        ' The keys let a lone minus sign through, which is no rate.
        Fill(Fields(f), "-", "50000", "", "240", "")
        f.Button4.PerformClick()
        Expect("Review input.", f.TextBoxResult.Text)
        ' 300 a month never pays off 50000 at 7.5%, whose interest alone is 312.50.
        Fill(Fields(f), "7.5", "50000", "", "", "300")
        f.Button3.PerformClick()
        Expect("Review input.", f.TextBoxResult.Text)
    End Sub

    Public Sub PresentFutureValuePeriodsAndRate()
        Dim f = Finance()
        ' 1% a month for 12 months of 100: PV = 100 * (1 - 1.01^-12) / 0.01 = 1125.51,
        ' FV = 100 * (1.01^12 - 1) / 0.01 = 1268.25.
        Fill(Fields(f), "12", "", "", "12", "100")
        f.Button1.PerformClick()
        Expect("Present value = $1,125.51", f.TextBoxResult.Text)
        f.Button2.PerformClick()
        Expect("Future value = $1,268.25", f.TextBoxResult.Text)
        f.ComboBoxDue.SelectedIndex = 1
        f.Button1.PerformClick()
        Expect("Present value = $1,136.76", f.TextBoxResult.Text)
        f.Button2.PerformClick()
        Expect("Future value = $1,280.93", f.TextBoxResult.Text)
        f.ComboBoxDue.SelectedIndex = 0
        Fill(Fields(f), "12", "1125.51", "", "", "100")
        f.Button3.PerformClick()
        Expect("Periods = 12.00 months", f.TextBoxResult.Text)
        Fill(Fields(f), "", "1125.51", "", "12", "100")
        f.Button0.PerformClick()
        Expect("Rate = 12.00% per annum", f.TextBoxResult.Text)
        ' A rate above 300% a year is reported as suspect input.
        Fill(Fields(f), "", "350", "", "12", "100")
        f.Button0.PerformClick()
        Expect("Check input.  ", f.TextBoxResult.Text.Substring(0, 14))
    End Sub

    Public Sub FilledFieldsEnableButtons()
        Dim f = Finance()
        Dim buttons() As Button = {f.Button0, f.Button1, f.Button2, f.Button3, f.Button4}
        Dim cases(,) As String = {
            {"7.5", "50000", "", "240", "", "00101"},
            {"7.5", "", "", "240", "400", "01100"},
            {"7.5", "50000", "", "", "400", "00010"},
            {"", "50000", "", "240", "400", "10000"},
            {"7.5", "", "100", "240", "", "01001"},
            {"7.5", "50000", "100", "240", "400", "00000"}}
        For c = 0 To cases.GetUpperBound(0)
            Fill(Fields(f), cases(c, 0), cases(c, 1), cases(c, 2), cases(c, 3), cases(c, 4))
            Dim enabled As String = ""
            For Each b In buttons
                enabled &= If(b.Enabled, "1", "0")
            Next
            Expect(cases(c, 5), enabled)
        Next
    End Sub

    Public Sub KeypadAndDeleteEditTheChosenField()
        Dim f = Finance()
        Raise(f.Field0, "OnClick", EventArgs.Empty)
        Press(f, "OnMouseDown", 7, 12, 5, 12, 9, 11)
        Expect("7.5", f.Field0.Text)
        Press(f, "OnMouseDown", 10, 13)
        Expect("-", f.Field0.Text)
        Raise(f.Field0, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Expect("", f.Field0.Text)
    End Sub

    Public Sub Form1PagePaymentAndPeriodsInMonths()
        Start()
        Dim f = frmCalculator
        f.TabControl1.SelectedTab = f.TabPage2
        Fill(Fields(f), "7.5", "50000", "", "240", "")
        f.Button4.PerformClick()
        Expect("Payment per Month = $402.80", f.TextBoxResult.Text)
        Fill(Fields(f), "7.5", "50000", "", "-", "")
        f.Button4.PerformClick()
        Expect("Review input.", f.TextBoxResult.Text)
        Fill(Fields(f), "7.5", "50000", "", "", "300")
        f.Button3.PerformClick()
        Expect("Review input.", f.TextBoxResult.Text)
        ' -ln(1 - 0.00625 * 50000 / 402.8) / ln(1.00625) = 240.00
        Fill(Fields(f), "7.5", "50000", "", "", "402.8")
        f.Button3.PerformClick()
        Expect("Periods = 240.00 months", f.TextBoxResult.Text)
        ' 402.8 a month for 240 months at 0.625%: PV = 402.8 * (1 - 1.00625^-240) / 0.00625
        Fill(Fields(f), "7.5", "", "", "240", "402.8")
        ' Pressed with the mouse, as the keypad handlers once also caught this button's events.
        Raise(f.Button1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        Raise(f.Button1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
        f.Button1.PerformClick()
        Expect("Present value = $50,000.42", f.TextBoxResult.Text)
    End Sub

    Public Sub Form1CompoundingSetsPeriodUnit()
        Start()
        Dim f = frmCalculator
        f.TabControl1.SelectedTab = f.TabPage2
        Dim expected() As String = {"Months", "Quarters", "Years", "Days"}
        For i = 3 To 0 Step -1
            f.TextBoxResult.Text = "old"
            f.ComboBoxCompounding1.SelectedIndex = i
            Expect("Periods: " & expected(i), f.TheLabelPeriods.Text)
            Expect(i = 3, f.ButtonDayCalculator.Enabled)
            Expect("", f.TextBoxResult.Text)
        Next
        ' 1% a quarter for 4 quarters of 100, due in advance: 100 * (1 - 1.01^-4) / 0.01 * 1.01
        f.ComboBoxCompounding1.SelectedIndex = 1
        f.ComboBoxDue.SelectedIndex = 1
        Fill(Fields(f), "4", "", "", "4", "100")
        f.Button1.PerformClick()
        Expect("Present value = $394.10", f.TextBoxResult.Text)
    End Sub
End Class
