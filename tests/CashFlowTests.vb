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
        f.ButtonDeleteRow.PerformClick()
        Expect("-1000|300|500|", String.Join("|", amounts.Take(4).Select(Function(t) t.Text)))
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $100.00", f.TextBoxResult2.Text)
    End Sub

    Public Sub MessagesForBadTables()
        Dim f = CashFlow()
        Rows(f, "0", "100")
        f.ButtonTotal.PerformClick()
        Expect("Periods value must not be a zero.", Messages.Last())
        Rows(f, "1", "100", "1", "200")
        f.ButtonIRR.PerformClick()
        Expect("You must enter at least one negative amount and one positive amount.", Messages.Last())
        f.TextBoxInterest.Text = ""
        f.ButtonPV.PerformClick()
        Expect("Please enter the interest rate.", Messages.Last())
        Expect(3, Messages.Count)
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
        f.ButtonTotal.PerformClick()
        Expect("Total Amount (Net) = $150.00", f.TextBoxResult2.Text)
    End Sub
End Class
