Imports System.Linq

''' <summary>
''' The calculator on Form1's Calc page (jobs 6 to 10).
''' </summary>
Public Class CalculatorTests
    ''' <summary>
    ''' Holds the shared frmCalculator window, so every test works on the same calculator.
    ''' </summary>
    Private calc As Form1

    Public Sub New()
        Start()
        calc = frmCalculator
    End Sub

    ''' <summary>
    ''' Releases keypad box n with the mouse, as a click does.
    ''' </summary>
    Private Sub Press(ByVal ParamArray keys() As Integer)
        ' Qualified with Program because the unqualified name would resolve to this same private
        ' Press.
        Program.Press(calc, "OnMouseUp", keys)
    End Sub

    ''' <summary>
    ''' Sets the entry and calls action with a key code directly, bypassing the keypad.
    ''' </summary>
    Private Sub Enter(ByVal entry As String, ByVal key As Integer)
        calc.TextBoxAmount.Text = entry
        calc.action(key)
    End Sub

    ''' <summary>
    ''' Joins the tape lines with "|" so a whole tape compares as one string.
    ''' </summary>
    Private Function Tape() As String
        Return String.Join("|", calc.ListBoxPaperTape.Items.Cast(Of Object))
    End Function

    Public Sub KeypadAddsTwelveAndThirty()
        ' Digits 1 and 2, key 16, digits 3 and 0, key 17. The tape shows each step followed by its
        ' running total.
        Press(1, 2, 16, 3, 0, 17)
        Expect("42", calc.TextBoxTotal.Text)
        Expect("+12|= 12|+30|= 42", Tape())
    End Sub

    Public Sub OperatorsWorkOnTheTotal()
        ' 200, then 15% of 200 = 30, 30 x 3 = 90, 90 / 9 = 10, and 10 - 4 = 6.
        Enter("200", 16)
        Enter("15", 12)
        Expect("30", calc.TextBoxTotal.Text)
        Enter("3", 13)
        Enter("9", 14)
        Enter("4", 15)
        Expect("6", calc.TextBoxTotal.Text)
        Expect("+200|= 200|15%|= 30|x3|= 90|" & Chr(247) & "9|= 10|-4|= 6", Tape())
        ' A multiply with no total drops the step and keeps the entry.
        calc.action(10)
        Enter("5", 13)
        Expect("5", calc.TextBoxAmount.Text)
        Expect("", Tape())
    End Sub

    Public Sub UnaryKeysActOnEntryElseTotal()
        ' Key 20 negates 12.5, key 21 takes the square root of 16 = 4, and key 22 turns 2 into 4.
        Enter("12.5", 20)
        Expect("-12.5", calc.TextBoxAmount.Text)
        Enter("16", 21)
        Expect("4", calc.TextBoxAmount.Text)
        Enter("2", 22)
        Expect("4", calc.TextBoxAmount.Text)
        calc.TextBoxAmount.Text = "2"
        calc.Power3ToolStripMenuItem.PerformClick()
        Expect("8", calc.TextBoxAmount.Text)
        calc.TextBoxAmount.Text = "3.14159"
        ' Rounds the entry 3.14159 to two decimals.
        calc.ToolStripMenuItem4.PerformClick()
        Expect("3.14", calc.TextBoxAmount.Text)
        Enter("9", 16)
        ' With an empty entry the unary keys act on the total: 9, -9, 9, then sqrt = 3. Power of 5
        ' then gives 243.
        Enter("", 20)
        Enter("", 20)
        Enter("", 21)
        Expect("3", calc.TextBoxTotal.Text)
        calc.Power5ToolStripMenuItem.PerformClick()
        Expect("243", calc.TextBoxTotal.Text)
        Enter("7", 14)
        ' Rounds the total 34.7142857142857 to 34.714, and the tape records "round".
        calc.ToolStripMenuItem5.PerformClick()
        Expect("34.714", calc.TextBoxTotal.Text)
        Expect("+9|= 9|reverse|= -9|reverse|= 9|sqrt|= 3|power of 5|= 243|" & Chr(247) & "7|= 34.7142857142857|round|= 34.714", Tape())
    End Sub

    Public Sub TrigMenuItems()
        ' The inputs are about pi/6, pi/3 and pi/4. The results are expected as 0.5, 0.5 and 1.
        calc.TextBoxAmount.Text = "0.5235988"
        calc.SinToolStripMenuItem.PerformClick()
        Expect("0.5", calc.TextBoxAmount.Text)
        calc.TextBoxAmount.Text = "1.0471976"
        calc.CosToolStripMenuItem.PerformClick()
        Expect("0.5", calc.TextBoxAmount.Text)
        calc.TextBoxAmount.Text = "0.7853982"
        calc.TanToolStripMenuItem.PerformClick()
        Expect("1", calc.TextBoxAmount.Text)
        calc.TextBoxAmount.Text = "1000"
        calc.LogToolStripMenuItem.PerformClick()
        Expect("3", calc.TextBoxAmount.Text)
        ' Pi is shown to five decimals.
        calc.PiToolStripMenuItem.PerformClick()
        Expect("3.14159", calc.TextBoxAmount.Text)
        Enter("100", 16)
        calc.TextBoxAmount.Text = ""
        ' With an empty entry, log acts on the total: log10 100 = 2.
        calc.LogToolStripMenuItem.PerformClick()
        Expect("2", calc.TextBoxTotal.Text)
        Expect("+100|= 100|log|= 2", Tape())
    End Sub

    Public Sub RollbackClearAndBackspace()
        Press(1, 2, 16, 3, 0, 17)
        ' Each rollback removes the last step and its total line: 42 goes back to 12, then to 0,
        ' after which the button is disabled.
        calc.ButtonRollback.PerformClick()
        Expect("12", calc.TextBoxTotal.Text)
        Expect("+12|= 12", Tape())
        calc.ButtonRollback.PerformClick()
        Expect("0", calc.TextBoxTotal.Text)
        Expect("", Tape())
        Expect(False, calc.ButtonRollback.Enabled)
        ' Key 11 drops the last digit of 123.
        Press(1, 2, 3, 11)
        Expect("12", calc.TextBoxAmount.Text)
        ' 12 is added to the total, 7 is typed, and key 19 empties the entry while the total stays
        ' 12. Key 10 then clears both the total and the tape.
        Press(16, 7, 19)
        Expect("", calc.TextBoxAmount.Text)
        Expect("12", calc.TextBoxTotal.Text)
        Press(10)
        Expect("0", calc.TextBoxTotal.Text)
        Expect("", Tape())
    End Sub

    Public Sub MemoryStoresEntryElseTotal()
        calc.TextBoxAmount.Text = "7"
        calc.ButtonMemory.PerformClick()
        Expect("7", calc.TextBoxMemory1.Text)
        Enter("42", 16)
        calc.ButtonMemory2.PerformClick()
        Expect("42", calc.TextBoxMemory2.Text)
        ' With the total cleared, ButtonMemory3 stores 0.
        calc.action(10)
        calc.ButtonMemory3.PerformClick()
        Expect("0", calc.TextBoxMemory3.Text)
        calc.ButtonApply2.PerformClick()
        Expect("42", calc.TextBoxAmount.Text)
        ' ButtonApply2 and ButtonApply1 bring back 42 and 7, from the second and first memories.
        calc.ButtonApply1.PerformClick()
        Expect("7", calc.TextBoxAmount.Text)
        ' An entry with text after its digits is not a number, so the total is stored.
        Enter("5", 16)
        calc.TextBoxAmount.Text = "12abc"
        calc.ButtonMemory.PerformClick()
        Expect("5", calc.TextBoxMemory1.Text)
    End Sub

    Public Sub KeyboardDrivesTheCalculator()
        calc.TextBoxAmount.Text = "12"
        ' "+" adds 12 and Enter adds 30, giving 42. Then "x" multiplies by 2 to 84, and ":"
        ' divides by 8 to 10.5, which the tape records with the division sign.
        Raise(calc, "OnKeyPress", New KeyPressEventArgs("+"c))
        calc.TextBoxAmount.Text = "30"
        Raise(calc, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        calc.TextBoxAmount.Text = "2"
        Raise(calc, "OnKeyPress", New KeyPressEventArgs("x"c))
        calc.TextBoxAmount.Text = "8"
        Raise(calc, "OnKeyPress", New KeyPressEventArgs(":"c))
        Expect("10.5", calc.TextBoxTotal.Text)
        calc.TextBoxAmount.Text = "123"
        ' Back removes the last character of "123", and Delete empties the entry.
        Raise(calc, "OnKeyDown", New KeyEventArgs(Keys.Back))
        Expect("12", calc.TextBoxAmount.Text)
        Raise(calc, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Expect("", calc.TextBoxAmount.Text)
        Expect("+12|= 12|+30|= 42|x2|= 84|" & Chr(247) & "8|= 10.5", Tape())
        ' The entry box refuses letters and a second decimal separator.
        calc.TextBoxAmount.Text = "1.5"
        For Each c In "a."
            Dim e As New KeyPressEventArgs(c)
            Raise(calc.TextBoxAmount, "OnKeyPress", e)
            Expect(True, e.Handled)
        Next
    End Sub

    Public Sub CopyTapeAndEditShortcuts()
        Press(1, 2, 16)
        ' The copy writes each tape line ending in vbCrLf.
        Raise(calc.LinkLabelCopy, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(calc.LinkLabelCopy.Links(0)))
        Expect("+12" & vbCrLf & "= 12" & vbCrLf, Clipboard.GetText())
        calc.TextBoxAmount.Text = "12"
        ' Pasting "5" at caret 1 of "12" gives "152". Pasting "abc" is refused and leaves the text
        ' unchanged.
        calc.TextBoxAmount.SelectionStart = 1
        Clipboard.SetText("5")
        calc.PasteToolStripMenuItem2.PerformClick()
        Expect("152", calc.TextBoxAmount.Text)
        Clipboard.SetText("abc")
        calc.PasteToolStripMenuItem2.PerformClick()
        Expect("152", calc.TextBoxAmount.Text)
        ' Cutting the two characters after the first leaves "1" and puts "52" on the clipboard.
        calc.TextBoxAmount.Select(1, 2)
        calc.CutToolStripMenuItem2.PerformClick()
        Expect("1", calc.TextBoxAmount.Text)
        Expect("52", Clipboard.GetText())
    End Sub
End Class
