Imports System.Linq

''' <summary>
''' The cash-flow table: FormFinance2 (job 17) and Form1's Finance + page (job 12). Row 1 pays out
''' 1000, row 2 brings in 1100 one year later, compounded annually.
''' </summary>
Public Class CashFlowTests
    Private Shared Sub Rows(ByVal f As Form, ByVal ParamArray cells() As String)
        Dim amounts = CType(Field(f, "data1"), TextBox())
        Dim counts = CType(Field(f, "data2"), TextBox())
        For i = 0 To cells.Length \ 2 - 1
            counts(i).Text = cells(2 * i)
            amounts(i).Text = cells(2 * i + 1)
        Next
    End Sub

    ''' <summary>
    ''' A control of either cash-flow window by its name.
    ''' </summary>
    Private Shared Function Find(ByVal f As Form, ByVal name As String) As Object
        Return f.Controls.Find(name, True)(0)
    End Function

    Private Shared Function CashFlow() As FormFinance2
        Start().ButtonMenuFinance2.PerformClick()
        frmFinance2.ComboBoxCompounding.SelectedIndex = 2
        Return frmFinance2
    End Function

    Public Sub TotalIrrPresentAndFutureValue()
        Dim f = CashFlow()
        Rows(f, "1", "-1000", "1", "")
        ' The keypad types the second amount into the row entered last.
        Raise(CType(Field(f, "data1"), TextBox())(1), "OnEnter", EventArgs.Empty)
        Press(f, "OnMouseDown", 1, 1, 0, 0)
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $100.00", f.TextBoxResult2.Text)
        ' -1000 + 1100 / (1 + r) = 0 at r = 10%.
        f.ButtonIRR.PerformClick()
        Expect("IRR = 10.00% per annum", f.TextBoxResult2.Text)
        ' At 5%: 1000 - 1100 / 1.05 = -47.62, shown negated.
        f.TextBoxInterest.Text = "5"
        f.ButtonPV.PerformClick()
        Expect("Present value = $47.62", f.TextBoxResult2.Text)
        ' Rolled forward at 5%: -1000 * 1.05 + 1100 = 50.
        f.ButtonFV.PerformClick()
        Expect("Future value = $50.00", f.TextBoxResult2.Text)
    End Sub

    Public Sub InsertAndDeleteRow()
        Dim f = CashFlow()
        Rows(f, "1", "-1000", "2", "300", "1", "500")
        Dim counts = CType(Field(f, "data2"), TextBox())
        Dim amounts = CType(Field(f, "data1"), TextBox())
        Raise(amounts(1), "OnEnter", EventArgs.Empty)
        Expect("Period: 2", f.LabelPeriod.Text)
        f.ButtonInsertRow.PerformClick()
        Expect("-1000||300|500", String.Join("|", amounts.Take(4).Select(Function(t) t.Text)))
        Expect("1||2|1", String.Join("|", counts.Take(4).Select(Function(t) t.Text)))
        ' The inserted blank row counts as one period of nothing.
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $100.00", f.TextBoxResult2.Text)
        f.ButtonDeleteRow.PerformClick()
        Expect("-1000|300|500|", String.Join("|", amounts.Take(4).Select(Function(t) t.Text)))
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $100.00", f.TextBoxResult2.Text)
    End Sub

    ''' <summary>
    ''' Each refused table or rate gives its message and leaves no result; f is either window.
    ''' </summary>
    Private Shared Sub BadTables(ByVal f As Form)
        Messages.Clear()
        Rows(f, "0", "100")
        Find(f, "ButtonTotal").PerformClick()
        Expect("Periods value must not be a zero.", Messages.Last())
        Find(f, "TextBoxInterest").Text = "5"
        Find(f, "ButtonPV").PerformClick()
        Find(f, "ButtonFV").PerformClick()
        Expect("", Find(f, "TextBoxResult2").Text)
        Rows(f, "1", "100", "1", "200")
        Find(f, "ButtonIRR").PerformClick()
        Expect("You must enter at least one negative amount and one positive amount.", Messages.Last())
        Expect("", Find(f, "TextBoxResult2").Text)
        Rows(f, "1", "-100", "1", "-200")
        Find(f, "ButtonIRR").PerformClick()
        Expect("You must enter at least one negative amount and one positive amount.", Messages.Last())
        Expect("", Find(f, "TextBoxResult2").Text)
        Find(f, "TextBoxInterest").Text = ""
        Find(f, "ButtonPV").PerformClick()
        Find(f, "TextBoxInterest").Text = "x"
        Find(f, "ButtonFV").PerformClick()
        Expect("Please enter the interest rate.|Please enter the interest rate.", String.Join("|", Messages.Skip(5)))
        Expect(7, Messages.Count)
        ' A period count that is not a number does not stop the period label of a later row.
        CType(Field(f, "data2"), TextBox())(0).Text = "-"
        Raise(CType(Field(f, "data1"), TextBox())(1), "OnEnter", EventArgs.Empty)
        Expect("Period: 1", Find(f, "LabelPeriod").Text)
    End Sub

    Public Sub MessagesForBadTables()
        BadTables(CashFlow())
        Start()
        frmCalculator.TabControl1.SelectedTab = frmCalculator.TabPage3
        BadTables(frmCalculator)
    End Sub

    ''' <summary>
    ''' A loan received first and repaid with more has a net loss but a positive rate: 1000 now
    ''' against 1100 a year later is 10%.
    ''' </summary>
    Public Sub NetNegativeTableKeepsTheRateSign()
        Dim f = CashFlow()
        Rows(f, "1", "1000", "1", "-1100")
        f.ButtonIRR.PerformClick()
        Expect("IRR = 10.00% per annum", f.TextBoxResult2.Text)
        Start()
        Dim f1 = frmCalculator
        f1.TabControl1.SelectedTab = f1.TabPage3
        f1.ComboBoxCompounding.SelectedIndex = 2
        Rows(f1, "1", "1000", "1", "-1100")
        f1.ButtonIRR.PerformClick()
        Expect("IRR = 10.00% per annum", f1.TextBoxResult2.Text)
    End Sub

    ''' <summary>
    ''' Computes a table with a row at 90, pushes a value down to row 130 by inserting rows, then
    ''' clears: neither row comes back in the copy or in the next IRR.
    ''' </summary>
    Private Shared Sub ClearForgetsFarRows(ByVal f As Form)
        Dim amounts = CType(Field(f, "data1"), TextBox())
        Find(f, "VScrollBar1").Value = 81
        Raise(Find(f, "VScrollBar1"), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 81))
        CType(Field(f, "data2"), TextBox())(9).Text = "1"
        amounts(9).Text = "500"
        Find(f, "ButtonTotal").PerformClick()
        Find(f, "VScrollBar1").Value = 0
        Raise(Find(f, "VScrollBar1"), "OnScroll", New ScrollEventArgs(ScrollEventType.ThumbPosition, 0))
        amounts(0).Text = "7"
        For i = 1 To 130
            Find(f, "ButtonInsertRow").PerformClick()
        Next
        Find(f, "ButtonClear2").PerformClick()
        Raise(Find(f, "LinkLabel1"), "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Find(f, "LinkLabel1").Links(0)))
        Expect(vbTab & vbCrLf, Clipboard.GetText())
        Rows(f, "1", "-1000", "1", "1100")
        Find(f, "ButtonIRR").PerformClick()
        Expect("IRR = 10.00% per annum", Find(f, "TextBoxResult2").Text)
    End Sub

    Public Sub ClearForgetsRowsFarDown()
        ClearForgetsFarRows(CashFlow())
        Start()
        frmCalculator.TabControl1.SelectedTab = frmCalculator.TabPage3
        frmCalculator.ComboBoxCompounding.SelectedIndex = 2
        ClearForgetsFarRows(frmCalculator)
    End Sub

    Public Sub CopyTableAndClear()
        Dim f = CashFlow()
        Rows(f, "1", "-1000", "1", "1100")
        Raise(f.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0)))
        Expect("1" & vbTab & "-1000" & vbCrLf & "1" & vbTab & "1100" & vbCrLf, Clipboard.GetText())
        Expect("The data table has been copied to the clipboard.", Messages.Single())
        ' After Clear the table computes again from what is entered next.
        f.ButtonClear2.PerformClick()
        Expect("", CType(Field(f, "data1"), TextBox())(0).Text)
        Rows(f, "3", "50")
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $150.00", f.TextBoxResult2.Text)
    End Sub

    Public Sub Form1PageTotalIrrAndPresentValue()
        Start()
        Dim f = frmCalculator
        f.TabControl1.SelectedTab = f.TabPage3
        f.ComboBoxCompounding.SelectedIndex = 2
        Rows(f, "1", "-1000", "1", "1100")
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $100.00", f.TextBoxResult2.Text)
        f.ButtonIRR.PerformClick()
        Expect("IRR = 10.00% per annum", f.TextBoxResult2.Text)
        f.TextBoxInterest.Text = "5"
        f.ButtonPV.PerformClick()
        Expect("Present value = $47.62", f.TextBoxResult2.Text)
        f.ButtonFV.PerformClick()
        Expect("Future value = $50.00", f.TextBoxResult2.Text)
        Raise(f.LinkLabel1, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(f.LinkLabel1.Links(0)))
        Expect("1" & vbTab & "-1000" & vbCrLf & "1" & vbTab & "1100" & vbCrLf, Clipboard.GetText())
        f.ButtonClear2.PerformClick()
        Rows(f, "3", "50")
        ' An amount typed and then cleared counts as nothing.
        CType(Field(f, "data1"), TextBox())(1).Text = "5"
        CType(Field(f, "data1"), TextBox())(1).Text = ""
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $150.00", f.TextBoxResult2.Text)
        ' The page built its table once: a second visit adds no boxes.
        f.TabControl1.SelectedTab = f.TabPage1
        f.TabControl1.SelectedTab = f.TabPage3
        Expect(20, f.PanelData.Controls.OfType(Of TextBox)().Count())
    End Sub
End Class
