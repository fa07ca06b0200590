Imports System.Linq
''' <summary>
''' The day calculator (job 21) and the callers it hands its count to (jobs 11, 15, 16).
''' </summary>
Public Class DaysTests
    ''' <summary>
    ''' Picks 1 February and 1 March 2024 in the FormDays dialog: 29 days across the leap day.
    ''' </summary>
    Private Shared ReadOnly LeapMonth As Action(Of Form) =
        Sub(f As Form)
            ' The watcher runs this on the modal days dialog; 2024 is a leap year, so 1 February
            ' to 1 March spans 29 days.
            Dim days = CType(f, FormDays)
            days.DateTimePicker1.Value = #2/1/2024#
            days.DateTimePicker2.Value = #3/1/2024#
            days.ButtonOK.PerformClick()
        End Sub

    ''' <summary>
    ''' Compounding index 3 is the Days unit, the only one that enables the day calculator, and
    ''' Field0 and Field1 hold the rate and PV.
    ''' </summary>
    Public Sub DaysAcrossLeapDayFillForm1Periods()
        Start()
        frmCalculator.TabControl1.SelectedTab = frmCalculator.TabPage2
        frmCalculator.ComboBoxCompounding1.SelectedIndex = 3
        frmCalculator.Field0.Text = "5"
        frmCalculator.Field1.Text = "1"
        ' The answer has to be queued before the click, because the click waits until the watcher
        ' has handled the modal dialog.
        Answer(LeapMonth)
        frmCalculator.ButtonDayCalculator.PerformClick()
        Expect("29", frmCalculator.Field3.Text)
        ' Rate, PV and the two-digit count filled in at once enable Calc PMT.
        Expect(True, frmCalculator.Button4.Enabled)
    End Sub

    Public Sub DaysLinkFillsFinancePeriodsAndRefuses360DayYear()
        Dim mdi = Start()
        mdi.ButtonMenuFinance.PerformClick()
        frmFinance.ComboBoxCompounding1.SelectedIndex = 3
        frmFinance.Field0.Text = "5"
        frmFinance.Field1.Text = "1"
        Answer(LeapMonth)
        Raise(frmFinance.LinkLabelCalcDays, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(frmFinance.LinkLabelCalcDays.Links(0)))
        Expect("29", frmFinance.Field3.Text)
        Expect(True, frmFinance.Button4.Enabled)
        ' Field3 is emptied so that the final check shows the refusal wrote no count; year-days
        ' index 1 is the setting the message names as 360 days.
        frmFinance.Field3.Text = ""
        frmFinance.ComboBoxYearDays1.SelectedIndex = 1
        Raise(frmFinance.LinkLabelCalcDays, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(frmFinance.LinkLabelCalcDays.Links(0)))
        Expect("The Day Caluclator is disabled for 360-Days setting.", Messages.Single())
        Expect("", frmFinance.Field3.Text)
    End Sub

    ''' <summary>
    ''' No answer is queued, so the dialog closes with its dates unchanged and the 12 already in
    ''' Field3 stays; the single caption shows that only the days dialog opened.
    ''' </summary>
    Public Sub UnchangedDatesLeavePeriodsAlone()
        Start()
        frmCalculator.TabControl1.SelectedTab = frmCalculator.TabPage2
        frmCalculator.ComboBoxCompounding1.SelectedIndex = 3
        frmCalculator.Field3.Text = "12"
        frmCalculator.ButtonDayCalculator.PerformClick()
        Expect("12", frmCalculator.Field3.Text)
        Expect("Calculate number of days", Captions.Single())
    End Sub
End Class
