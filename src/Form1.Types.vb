' Handles Form1's events and holds helper types. A click on TextBoxArc stores that box in tb, and
' a change of the compounding choice is passed, by list position, to one of the Termsoptions
' handlers; the other handlers here are empty. NumericTextBox filters keystrokes against the
' current culture's digits, separators and sign, and parses its text only when asked. Input and
' Output are two matching sets of eight Single values.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxArc_Click(sender As System.Object, e As System.EventArgs) Handles TextBoxArc.Click
        tb = TextBoxArc
    End Sub

    Private Sub ContextMenuStrip2_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening

    End Sub

    Private Sub TextBoxAmount_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxAmount.TextChanged

    End Sub

    Private Sub TextBoxResult_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxResult.TextChanged

    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub Panel2_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub ComboBoxDue_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxDue.SelectedIndexChanged

    End Sub

    Private Sub ComboBoxYearDays1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxYearDays1.SelectedIndexChanged

    End Sub

    Private Sub ComboBoxCompounding1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxCompounding1.SelectedIndexChanged
        ' The list is monthly, quarterly, annually, daily, as Form1_Load adds it.
        Select Case ComboBoxCompounding1.SelectedIndex
            ' List position and handler number differ: position 0 goes to Termsoptions3, 1 to
            ' Termsoptions2, 2 to Termsoptions1 and 3 to Termsoptions4. With no selection (index
            ' -1) no case matches and nothing runs. The combo box's own sender and e are passed
            ' on.
            Case 0 : Termsoptions3_CheckedChanged(sender, e)
            Case 1 : Termsoptions2_CheckedChanged(sender, e)
            Case 2 : Termsoptions1_CheckedChanged(sender, e)
            Case 3 : Termsoptions4_CheckedChanged(sender, e)
        End Select
    End Sub

    Private Sub TextBoxResult2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxResult2.TextChanged

    End Sub

    Private Sub PanelData_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelData.Paint

    End Sub

    Private Sub TabPage4_Click(sender As System.Object, e As System.EventArgs) Handles TabPage4.Click

    End Sub

    Private Sub Label12_Click(sender As System.Object, e As System.EventArgs) Handles Label12.Click

    End Sub

    Private Sub Label11_Click(sender As System.Object, e As System.EventArgs) Handles Label11.Click

    End Sub

    Private Sub Label13_Click(sender As System.Object, e As System.EventArgs) Handles Label13.Click

    End Sub

    Private Sub Panel3_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub PictureBoxArc_Click(sender As System.Object, e As System.EventArgs) Handles PictureBoxArc.Click

    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox2.Click

    End Sub

    Private Sub TabPage5_Click(sender As System.Object, e As System.EventArgs) Handles TabPage5.Click

    End Sub


    Private Sub TabPage1_Click(sender As System.Object, e As System.EventArgs) Handles TabPage1.Click

    End Sub

    Private Sub TabPage3_Click(sender As System.Object, e As System.EventArgs) Handles TabPage3.Click

    End Sub

    ''' <summary>
    ''' Each typed key is checked on its own, so the text as a whole is only checked when IntValue
    ''' or DecimalValue parses it.
    ''' </summary>
    Public Class NumericTextBox : Inherits System.Windows.Forms.TextBox
        ' Class to validate numeric text entries

        Private SpaceOK As Boolean = False

        Protected Overrides Sub OnKeyPress( _
                ByVal e As System.Windows.Forms.KeyPressEventArgs)

            ' Raising KeyPress first lets outside handlers see every key, including keys this
            ' method then suppresses.
            MyBase.OnKeyPress(e)

            ' The separators and sign are read on every key press, so a change of culture takes
            ' effect without rebuilding the control. For en-US, '.', ',' and '-' pass; for de-DE,
            ' ',' and '.' pass.
            With System.Globalization.CultureInfo.CurrentCulture.NumberFormat
                ' Support for international settings
                Dim DecimalSeparator As String = .NumberDecimalSeparator
                Dim GroupSeparator As String = .NumberGroupSeparator
                Dim NegativeSign As String = .NegativeSign
                Dim KeyInput As String = e.KeyChar.ToString()
                ' A character passes if any branch matches. Only the final Else sets Handled,
                ' which stops the TextBox from inserting the character.
                If Char.IsDigit(e.KeyChar) Then
                    ' Digits are OK
                ElseIf KeyInput.Equals(DecimalSeparator) _
                        OrElse KeyInput.Equals(GroupSeparator) _
                        OrElse KeyInput.Equals(NegativeSign) Then
                    ' Decimal separator, group separator, 
                    ' and negative sign are OK
                ElseIf e.KeyChar = vbBack Then
                    ' Backspace key is OK
                ElseIf SpaceOK AndAlso e.KeyChar = " "c Then
                    ' Space key is OK if AllowSpace is true
                Else
                    ' Suppress the Key Pressed
                    e.Handled = True
                End If
            End With
        End Sub

#Region " Properties "
        Public ReadOnly Property IntValue() As Integer
            Get
                ' Text must be a whole number that Integer.Parse accepts in the current culture.
                ' For example, '12' gives 12, while empty, out-of-range or '1.5' text throws.
                Return Integer.Parse(Me.Text)
            End Get
        End Property

        Public ReadOnly Property DecimalValue() As Decimal
            Get
                ' Decimal.Parse accepts group separators and a decimal separator, so in en-US
                ' '1,234.5' gives 1234.5. Empty text throws.
                Return Decimal.Parse(Me.Text)
            End Get
        End Property

        ''' <summary>
        ''' This setting affects only the space key in OnKeyPress. It starts False, so spaces are
        ''' rejected until it is set.
        ''' </summary>
        Public Property AllowSpace() As Boolean
            Get
                Return Me.SpaceOK
            End Get
            Set(ByVal Value As Boolean)
                Me.SpaceOK = Value
            End Set
        End Property
#End Region

    End Class

    ''' <summary>
    ''' All eight fields are Single and start at 0 in a new instance. Output declares the same names
    ''' in the same order, but no conversion between the two is defined here.
    ''' </summary>
    Public Structure Input
        Dim Radius As Single
        Dim Circumference As Single
        Dim Area As Single
        Dim Angle As Single
        Dim Width As Single
        Dim Height As Single
        Dim Apothem As Single
        Dim Arc As Single
    End Structure

    Public Structure Output
        Dim Radius As Single
        Dim Circumference As Single
        Dim Area As Single
        Dim Angle As Single
        Dim Width As Single
        Dim Height As Single
        Dim Apothem As Single
        Dim Arc As Single
    End Structure
End Class
