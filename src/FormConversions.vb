''' <summary>
''' Shows a conversion window with an on-screen keypad that types into the TextBox held in tb, and
''' two calculations that read TextBox1 and write a multi-line report to LabelResult. Load builds a
''' grid of PictureBox keys with images from frmCalculator.ImageList2. Every key's MouseDown goes to
''' one handler, which maps the key's position in b to a digit or an edit action on tb. tb must be
''' set, by TextBox1's Click or by a caller since it is public, before the keypad, undo or clipboard
''' items can work; until then their exceptions are caught, and the keypad only beeps. Enter in
''' TextBox1 runs whichever calculation's button is visible, and TextChanged enables both buttons
''' only while there is text.
''' </summary>
Public Class FormConversions
    ' Betrifft Textbox tb, 

    ' aufrufendes Formular: frmCalculator

    Public tb As TextBox
    ''' <summary>
    ''' Holds 15 keys indexed 0 to 14; a key's index, not its image, decides what ButtonNr_Mousedown
    ''' does with it.
    ''' </summary>
    Dim b(14) As PictureBox
    Private Sub FormConversions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Width = 510
        Me.Height = 380
        Me.Left = 0
        Me.Top = 68

        ' ButtonNr is hidden, but its MouseDown is still wired to ButtonNr_Mousedown, where it is
        ' not found in b.
        ButtonNr.Visible = False

        ' buttonWidth is the grid pitch. Each picture is buttonWidth - 2 = 44 px, which leaves a 2 px
        ' gap. leftMargin and topMargin are 6 px margins, so column 2 starts at 6 + 46 * 2 = 98.
        Dim buttonWidth As Integer = 46
        Dim leftMargin As Integer = 6
        Dim topMargin As Integer = 6

        ' Sized for three columns and five rows: the rightmost key ends at 98 + 44 = 142 and the
        ' bottom row at 6 + 46 * 4 + 44 = 234.
        Panel1.Width = 149
        Panel1.Height = 240

        Dim j As Integer

        ' Lays out a phone-style pad: 7 8 9 on row 0, 4 5 6 on row 1, 1 2 3 on row 2, then 0, 12
        ' and 13 on row 3, and 11 alone on row 4. Indices 10 and 14 match no Case, so they are
        ' created and wired but never placed on Panel1.
        For j = 0 To 14

            b(j) = New PictureBox()
            b(j).SizeMode = PictureBoxSizeMode.Normal

            b(j).BackColor = Color.Black

            Select Case j
                Case 0
                    ' Example: key 0 gets Left 6 and Top 6 + 46 * 3 = 144, the first column of row
                    ' 3.
                    b(j).Left = leftMargin
                    b(j).Top = topMargin + buttonWidth * 3
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 1
                    b(j).Left = leftMargin
                    b(j).Top = (topMargin + buttonWidth * 2)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 2
                    b(j).Left = (leftMargin + buttonWidth)
                    b(j).Top = (topMargin + buttonWidth * 2)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 3
                    b(j).Left = (leftMargin + buttonWidth * 2)
                    b(j).Top = (topMargin + buttonWidth * 2)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 4
                    b(j).Left = leftMargin
                    b(j).Top = (topMargin + buttonWidth * 1)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 5
                    b(j).Left = (leftMargin + buttonWidth)
                    b(j).Top = (topMargin + buttonWidth * 1)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 6
                    b(j).Left = (leftMargin + buttonWidth * 2)
                    b(j).Top = (topMargin + buttonWidth * 1)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 7
                    b(j).Left = leftMargin
                    b(j).Top = topMargin
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 8
                    b(j).Left = (leftMargin + buttonWidth)
                    b(j).Top = topMargin
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 9
                    b(j).Left = (leftMargin + buttonWidth * 2)
                    b(j).Top = topMargin
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(j)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 11
                    b(j).Left = leftMargin
                    b(j).Top = (topMargin + buttonWidth * 4)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    ' Keys 0 to 9 use the image at their own index, while keys 11, 12 and 13 take
                    ' images 18, 10 and 25.
                    b(j).Image = frmCalculator.ImageList2.Images(18)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 12
                    b(j).Left = (leftMargin + buttonWidth * 1)
                    b(j).Top = (topMargin + buttonWidth * 3)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(10)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
                Case 13
                    b(j).Left = (leftMargin + buttonWidth * 2)
                    b(j).Top = (topMargin + buttonWidth * 3)
                    b(j).Width = buttonWidth - 2
                    b(j).Height = buttonWidth - 2
                    b(j).Image = frmCalculator.ImageList2.Images(25)
                    b(j).Visible = True
                    Panel1.Controls.Add(b(j))
            End Select

            ' Every key, placed or not, shares this one handler.
            AddHandler b(j).MouseDown, AddressOf Me.ButtonNr_Mousedown

        Next j ' nächste Schleife

    End Sub
    ''' <summary>
    ''' Serves ButtonNr and all keys; the action comes only from where the sender sits in b.
    ''' </summary>
    Private Sub ButtonNr_Mousedown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNr.MouseDown
        Dim index As Integer
        Try

            ' ButtonNr or any control not in b gives -1, so b(-1) throws and the Catch beeps
            ' without touching tb.
            index = Array.IndexOf(b, sender)

            ' The border plus DoEvents paints the key as pressed before the text changes; the
            ' border is removed again at the end.
            b(index).BorderStyle = BorderStyle.FixedSingle
            Application.DoEvents()

            ' Index 11 drops the last character, 12 appends decsep only if it is not there yet,
            ' and 13 puts "-" only into an empty box. Any other index is appended as a digit, so
            ' key 7 turns "12" into "127".
            If index = 10 Then
                tb.Text = ""
            ElseIf index = 11 Then
                If tb.Text <> "" Then tb.Text = tb.Text.Substring(0, tb.Text.Length - 1)
            ElseIf index = 12 Then
                If tb.Text.IndexOf(decsep) = -1 Then tb.Text &= decsep
            ElseIf index = 13 Then
                If tb.Text = "" Then tb.Text = "-"
            Else
                tb.Text &= CStr(index)
            End If

            ' Moves the caret to the end and returns focus so keyboard input continues after the
            ' keypad input.
            tb.SelectionStart = tb.TextLength
            tb.Focus()
            b(index).BorderStyle = BorderStyle.None

        Catch ex As Exception
            Beep()
        End Try

    End Sub

    Private Sub TextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.Click
        ' Makes TextBox1 the target of the keypad and the edit menu items.
        tb = TextBox1
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter runs the visible calculation; the conversions win if both buttons are visible.
        If e.KeyCode = Keys.Return Then
            If ButtonConversion.Visible = True Then
                miscconversions()
            ElseIf ButtonCos.Visible = True Then
                convertcos()
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Krit.: TextBox-Wert als Zahl oder invalide Zeichen prüfen
        Dim charac As String
        ' Lets through digits, decsep, "-" and backspace (code 8) and drops every other key by
        ' setting Handled. "-" passes at any position, so text such as "1-2" can be typed, and the
        ' calculations then reject it through IsNumeric.
        charac = (e.KeyChar)
        If Not IsNumeric(charac) And
            (charac <> decsep) And
            (charac <> "-") And
            Not Asc(charac) = 8 Then
            e.Handled = True
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' An empty box disables both buttons; Enter can still call the calculations, which handle
        ' empty text themselves.
        If TextBox1.Text <> "" Then
            ButtonConversion.Enabled = True
            ButtonCos.Enabled = True
        Else
            ButtonConversion.Enabled = False
            ButtonCos.Enabled = False
        End If
    End Sub

    Private Sub ButtonCos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCos.Click
        convertcos()
    End Sub
    ''' <summary>
    ''' Reads TextBox1, not tb. Empty input beeps and non-numeric input shows a message. The value
    ''' goes to Math as radians, and each result is rounded to four places.
    ''' </summary>
    Public Sub convertcos()
        Dim result As String, n As Single

        Dim d1 As String = TextBox1.Text.Trim()

        If d1 = "" Then
            Beep()
            Exit Sub
        End If
        If Not IsNumeric(d1) Then
            MessageBox.Show("Incorrect value.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        ' CSng reads the number with the current decimal separator, as IsNumeric checked it.
        n = CSng(d1)

        ' The report starts with a line break, and each entry is followed by a blank line.
        result = Chr(13) & Chr(10)

        Try
            ' Example: 0.5 gives sin 0.4794, cos 0.8776, tan 0.5463, asin 0.5236, acos 1.0472 and
            ' atan 0.4636.
            result = result & "sin = " & vbTab & Math.Round(Math.Sin(n), 4) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Catch ex As Exception
        End Try

        Try
            result = result & "cos = " & vbTab & Math.Round(Math.Cos(n), 4) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Catch ex As Exception
        End Try

        Try
            result = result & "tan = " & vbTab & Math.Round(Math.Tan(n), 4) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Catch ex As Exception
        End Try


        ' Asin and Acos of a value outside -1 to 1 return NaN instead of throwing, so the line is
        ' still added and shows NaN.
        Try
            result = result & "asin = " & vbTab & Math.Round(Math.Asin(n), 4) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Catch ex As Exception
        End Try

        Try
            result = result & "acos = " & vbTab & Math.Round(Math.Acos(n), 4) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Catch ex As Exception
        End Try

        Try
            result = result & "atan = " & vbTab & Math.Round(Math.Atan(n), 4) & Chr(13) & Chr(10) & Chr(13) & Chr(10)
        Catch ex As Exception
        End Try

        LabelResult.Text = result

    End Sub

    ' CONVERSIONS

    Private Sub ButtonConversion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonConversion.Click
        miscconversions()
    End Sub
    ''' <summary>
    ''' Reads TextBox1. Empty text exits silently, and non-numeric text or zero shows a message.
    ''' Otherwise fills r(1) to r(20), leaving r(0) unused.
    ''' </summary>
    Public Sub miscconversions()
        Try
            Dim t As String = TextBox1.Text
            Dim n As Single

            If t.Trim() = "" Then
                Exit Sub
            End If

            If Not IsNumeric(t) Then
                MessageBox.Show("Incorrect value.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            n = CType(t, Single)
            If n = 0 Then
                MessageBox.Show("Incorrect entry.  The entry must be a number.", "Conversions", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' Each unit pair uses one factor forward and backward. "0.###" keeps up to three
            ' decimals and drops trailing zeros, so 10 Inches gives 25.4 Centimeters.
            Dim r(20) As String
            Dim value As Single = n

            r(1) = CStr(value) & " Inches = " & Format(value * 2.54, "0.###") & " Centimeters"
            r(5) = CStr(value) & " Centimeters = " & Format(value / 2.54, "0.###") & " Inches"

            r(2) = CStr(value) & " Feet = " & Format(value / 3.28084, "0.###") & " Meters"
            r(6) = CStr(value) & " Meters = " & Format(value * 3.28084, "0.###") & " Feet"

            ' Yards go through feet: 10 yards is 10 / 3.28084 * 3 = 9.144 meters.
            r(3) = CStr(value) & " Yards = " & Format((value / 3.28084) * 3, "0.###") & " Meters"
            r(7) = CStr(value) & " Meters = " & Format((value * 3.28084) / 3, "0.###") & " Yards"

            r(4) = CStr(value) & " Miles = " & Format(value / 0.6213712, "0.###") & " Kilometers"
            r(8) = CStr(value) & " Kilometers = " & Format(value * 0.6213712, "0.###") & " Miles"

            r(9) = CStr(value) & " Pounds = " & Format(value * 0.45455, "0.###") & " Kilos"
            r(11) = CStr(value) & " Kilos = " & Format(value / 0.45455, "0.###") & " Pounds"

            r(10) = CStr(value) & " Ounces = " & Format(value * 28.34952, "0.###") & " Grams"
            r(12) = CStr(value) & " Grams = " & Format(value / 28.34952, "0.###") & " Ounces"

            r(13) = CStr(value) & " Liters = " & Format(value * 1.056688, "0.###") & " Quarts"
            r(16) = CStr(value) & " Quarts = " & Format(value / 1.056688, "0.###") & " Liters"

            r(14) = CStr(value) & " Liters = " & Format(value * 2.113376, "0.###") & " Pints"
            r(17) = CStr(value) & " Pints = " & Format(value / 2.113376, "0.###") & " Liters"

            r(15) = CStr(value) & " Liters = " & Format(value / 3.785412, "0.###") & " Gallons"
            r(18) = CStr(value) & " Gallons = " & Format(value * 3.785412, "0.###") & " Liters"

            ' Example: 50 Fahrenheit gives (50 - 32) / 9 * 5 = 10 Centigrade, and 10 Centigrade
            ' gives 10 * 9 / 5 + 32 = 50 Fahrenheit.
            r(19) = CStr(value) & " Fahrenheit = " & Format((value - 32) / 9 * 5, "0.###") & " Centigrade"
            r(20) = CStr(value) & " Centigrade = " & Format(value * 9 / 5 + 32, "0.###") & " Fahrenheit"

            Dim res As String = ""
            Dim p As Integer
            ' Lines follow index order, with blank lines after 8, 12 and 18 to separate length,
            ' weight, volume and temperature.
            For p = 1 To 20
                res = res & vbNewLine & r(p)
                If p = 8 Or p = 12 Or p = 18 Then
                    res = res & vbNewLine
                End If
            Next p
            LabelResult.Text = res
        Catch ex As Exception
            ' Any exception in the conversion is shown to the user with its message.
            MessageBox.Show(ex.Message, "Conversion", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub UndoToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem2.Click
        Try
            ' Acts on tb; if tb is unset, the exception is swallowed and nothing happens.
            If tb.CanUndo Then
                tb.Undo()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CutToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem2.Click
        Try
            Dim pos As Integer, length As Integer
            If tb.SelectedText <> "" Then
                Dim mySelectedText As String = tb.SelectedText
                ' False means the clipboard data is not kept after the application exits.
                Clipboard.SetDataObject(mySelectedText, False)
                pos = tb.SelectionStart
                length = tb.SelectionLength
                ' Rebuilds the text without the selection: "12345" with two characters selected
                ' from position 1 becomes "145", with the caret at 1. Assigning Text raises
                ' TextChanged.
                tb.Text = tb.Text.Substring(0, pos) & tb.Text.Substring(pos + length)
                tb.SelectionStart = pos
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CopyToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem2.Click
        Try
            ' An empty selection leaves the clipboard unchanged.
            If tb.SelectedText <> "" Then
                Dim mySelectedText As String = tb.SelectedText
                Clipboard.SetDataObject(mySelectedText, False)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub PasteToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem2.Click
        Try
            ' Pastes only text that passes IsNumeric, inserted at the caret with any selection
            ' left in place: "12" with the caret at 1 and "5" pasted becomes "152", with the caret
            ' at 2.
            If Clipboard.GetDataObject().GetDataPresent(DataFormats.Text) Then
                Dim str As String = CType(Clipboard.GetDataObject().GetData(DataFormats.Text), String)
                Dim pos As Integer = tb.SelectionStart

                If IsNumeric(str) Then
                    tb.Text = tb.Text.Substring(0, pos) & str & tb.Text.Substring(pos)
                    tb.SelectionStart = pos + str.Length
                End If

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Empty, so a click on ButtonNr does nothing here.
    ''' </summary>
    Private Sub ButtonNr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNr.Click
    End Sub
End Class
