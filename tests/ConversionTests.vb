Imports System.Linq

''' <summary>
''' FormConversions in its two modes (job 20) and the Options page of Form1 (job 15).
''' </summary>
Public Class ConversionTests
    ''' <summary>
    ''' Opens the conversions window in conversion mode and clicks TextBox1 before the keypad
    ''' presses; Press raises OnMouseDown on the keypad boxes 1, 0 and 0 in turn, which gives the
    ''' 100 that the Return key then converts.
    ''' </summary>
    Public Sub ConversionTableAndEnterKey()
        Start().MiscellaneousConversionsToolStripMenuItem.PerformClick()
        Dim f = frmConversions
        Raise(f.TextBox1, "OnClick", EventArgs.Empty)
        Press(f, "OnMouseDown", 1, 0, 0)
        Raise(f.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Return))
        ' Splitting on CRLF and dropping empty entries removes the blank lines, so index 0 is the
        ' first conversion and the count of 20 covers only lines with text.
        Dim lines = f.LabelResult.Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Expect(20, lines.Length)
        ' 100 inches times 2.54 gives 254 centimetres.
        Expect("100 Inches = 254 Centimeters", lines(0))
        ' (100 * 9 / 5) + 32 = 212, and (212 - 32) / 9 * 5 = 100.
        Expect("100 Centigrade = 212 Fahrenheit", lines(19))
        ' 100 miles times 1.60934 gives 160.934 kilometres.
        Expect("100 Miles = 160.934 Kilometers", lines(3))
        ' The zero entry and then the letters each close a message box, and the watcher records
        ' their texts in that order: zero gives the entry message and the letters give "Incorrect
        ' value."
        f.TextBox1.Text = "0"
        f.ButtonConversion.PerformClick()
        f.TextBox1.Text = "abc"
        f.ButtonConversion.PerformClick()
        Expect("Incorrect entry.  The entry must be a number.|Incorrect value.", String.Join("|", Messages))
    End Sub

    ''' <summary>
    ''' In trig mode the Return key in TextBox1 runs the same calculation as ButtonCos, with each
    ''' result rounded to four decimals.
    ''' </summary>
    Public Sub TrigTableOfOneNumber()
        Dim mdi = Start()
        mdi.SimCosTanEtcToolStripMenuItem.PerformClick()
        Dim f = frmConversions
        f.TextBox1.Text = "1"
        Raise(f.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Return))
        Dim lines = f.LabelResult.Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        ' sin 1 = 0.8415, cos 1 = 0.5403, tan 1 = 1.5574, asin 1 = pi / 2, acos 1 = 0, atan 1 = pi / 4.
        Expect("sin = " & vbTab & "0.8415|cos = " & vbTab & "0.5403|tan = " & vbTab & "1.5574|asin = " & vbTab & "1.5708|acos = " & vbTab & "0|atan = " & vbTab & "0.7854", String.Join("|", lines))
        ' Letters reach ButtonCos as one message box, and it is the only one recorded.
        f.TextBox1.Text = "x"
        f.ButtonCos.PerformClick()
        Expect("Incorrect value.", Messages.Single())
        ' Where the decimal separator is a comma, 0,5 is a half.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' The Finally restores the culture that the runner set, so later tests still expect a
        ' period as the decimal separator; sin 0.5 is 0.4794 and is printed with a comma here.
        Try
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
            f.TextBox1.Text = "0,5"
            f.ButtonCos.PerformClick()
            Expect(True, f.LabelResult.Text.Contains("sin = " & vbTab & "0,4794"))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>
    ''' On the Options page each button first asks for its input through an input box, so the number
    ''' is queued with Answer before the click.
    ''' </summary>
    Public Sub OptionsPageConversionsTrigAndDays()
        Start()
        Dim f = frmCalculator
        f.TabControl1.SelectedTab = f.TabPage6
        Answer("100")
        f.ButtonConversions.PerformClick()
        Expect(True, Messages.Last().Contains(vbCrLf & "100 Centigrade = 212 Fahrenheit"))
        Answer("0")
        f.ButtonConversions.PerformClick()
        Answer("abc")
        f.ButtonConversions.PerformClick()
        ' Skip(1) leaves out the conversion table from the first run; on this page zero and
        ' letters both give the entry message.
        Expect("Incorrect entry.  The entry must be a number.|Incorrect entry.  The entry must be a number.", String.Join("|", Messages.Skip(1)))
        Answer("1")
        f.ButtonGeom.PerformClick()
        ' This page prints sin 1 at full precision, where the conversions window rounds to four
        ' decimals.
        Expect(True, Messages.Last().StartsWith("sin = " & vbTab & "0.841470984807897"))
        f.ButtonNrDays.PerformClick()
        ' With no answer queued, the watcher only records the days dialog's caption and closes it.
        Expect("Calculate number of days", Captions.Last())
    End Sub
End Class
