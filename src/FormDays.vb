''' <summary>
''' Day calculator: the number of actual days between two dates. Callers read TextBoxNumberDays
''' as an Integer after ShowDialog; it holds 0 until the dates differ.
''' </summary>
Public Class FormDays

    Private Sub DateTimePicker_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged, DateTimePicker2.ValueChanged
        TextBoxNumberDays.Text = Math.Abs(DateDiff(DateInterval.Day, DateTimePicker1.Value.Date, DateTimePicker2.Value.Date))
    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub
End Class
