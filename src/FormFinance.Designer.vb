<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFinance
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
   <System.Diagnostics.DebuggerNonUserCode()> _
Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ComboBoxDue = New System.Windows.Forms.ComboBox()
        Me.ComboBoxYearDays1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompounding1 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxResult = New System.Windows.Forms.TextBox()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.LinkLabelCalcDays = New System.Windows.Forms.LinkLabel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.TheLabel4 = New System.Windows.Forms.Label()
        Me.TheLabelPeriods = New System.Windows.Forms.Label()
        Me.TheLabel2 = New System.Windows.Forms.Label()
        Me.TheLabel1 = New System.Windows.Forms.Label()
        Me.TheLabel0 = New System.Windows.Forms.Label()
        Me.Field4 = New System.Windows.Forms.TextBox()
        Me.Field3 = New System.Windows.Forms.TextBox()
        Me.Field2 = New System.Windows.Forms.TextBox()
        Me.Field1 = New System.Windows.Forms.TextBox()
        Me.Field0 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonNr = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStripInvisible = New System.Windows.Forms.MenuStrip()
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStripInvisible.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxDue
        '
        Me.ComboBoxDue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDue.FormattingEnabled = True
        Me.ComboBoxDue.Location = New System.Drawing.Point(191, 8)
        Me.ComboBoxDue.Name = "ComboBoxDue"
        Me.ComboBoxDue.Size = New System.Drawing.Size(127, 24)
        Me.ComboBoxDue.TabIndex = 40
        Me.ComboBoxDue.TabStop = False
        '
        'ComboBoxYearDays1
        '
        Me.ComboBoxYearDays1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxYearDays1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxYearDays1.FormattingEnabled = True
        Me.ComboBoxYearDays1.Location = New System.Drawing.Point(8, 42)
        Me.ComboBoxYearDays1.Name = "ComboBoxYearDays1"
        Me.ComboBoxYearDays1.Size = New System.Drawing.Size(164, 24)
        Me.ComboBoxYearDays1.TabIndex = 39
        Me.ComboBoxYearDays1.TabStop = False
        '
        'ComboBoxCompounding1
        '
        Me.ComboBoxCompounding1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompounding1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCompounding1.FormattingEnabled = True
        Me.ComboBoxCompounding1.Location = New System.Drawing.Point(8, 8)
        Me.ComboBoxCompounding1.Name = "ComboBoxCompounding1"
        Me.ComboBoxCompounding1.Size = New System.Drawing.Size(164, 24)
        Me.ComboBoxCompounding1.TabIndex = 38
        Me.ComboBoxCompounding1.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 311)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(162, 16)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Result"
        '
        'TextBoxResult
        '
        Me.TextBoxResult.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxResult.Location = New System.Drawing.Point(8, 330)
        Me.TextBoxResult.Name = "TextBoxResult"
        Me.TextBoxResult.ReadOnly = True
        Me.TextBoxResult.Size = New System.Drawing.Size(491, 25)
        Me.TextBoxResult.TabIndex = 35
        Me.TextBoxResult.TabStop = False
        '
        'ButtonClear
        '
        Me.ButtonClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonClear.Location = New System.Drawing.Point(254, 255)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(64, 24)
        Me.ButtonClear.TabIndex = 34
        Me.ButtonClear.TabStop = False
        Me.ButtonClear.Text = "Clear"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.LinkLabelCalcDays)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button0)
        Me.Panel2.Controls.Add(Me.TheLabel4)
        Me.Panel2.Controls.Add(Me.TheLabelPeriods)
        Me.Panel2.Controls.Add(Me.TheLabel2)
        Me.Panel2.Controls.Add(Me.TheLabel1)
        Me.Panel2.Controls.Add(Me.TheLabel0)
        Me.Panel2.Controls.Add(Me.Field4)
        Me.Panel2.Controls.Add(Me.Field3)
        Me.Panel2.Controls.Add(Me.Field2)
        Me.Panel2.Controls.Add(Me.Field1)
        Me.Panel2.Controls.Add(Me.Field0)
        Me.Panel2.Location = New System.Drawing.Point(8, 81)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(306, 168)
        Me.Panel2.TabIndex = 33
        '
        'LinkLabelCalcDays
        '
        Me.LinkLabelCalcDays.AutoSize = True
        Me.LinkLabelCalcDays.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LinkLabelCalcDays.Location = New System.Drawing.Point(19, 107)
        Me.LinkLabelCalcDays.Name = "LinkLabelCalcDays"
        Me.LinkLabelCalcDays.Size = New System.Drawing.Size(28, 13)
        Me.LinkLabelCalcDays.TabIndex = 17
        Me.LinkLabelCalcDays.TabStop = True
        Me.LinkLabelCalcDays.Text = "Calc"
        Me.ToolTip1.SetToolTip(Me.LinkLabelCalcDays, "Calculate the number of days")
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(213, 40)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(80, 20)
        Me.Button1.TabIndex = 15
        Me.Button1.TabStop = False
        Me.Button1.Text = "Calc PV"
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Location = New System.Drawing.Point(213, 136)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(80, 20)
        Me.Button4.TabIndex = 14
        Me.Button4.TabStop = False
        Me.Button4.Text = "Calc PMT"
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(213, 104)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(80, 20)
        Me.Button3.TabIndex = 13
        Me.Button3.TabStop = False
        Me.Button3.Text = "Calc Periods"
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(213, 72)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(80, 20)
        Me.Button2.TabIndex = 12
        Me.Button2.TabStop = False
        Me.Button2.Text = "Calc FV"
        '
        'Button0
        '
        Me.Button0.Enabled = False
        Me.Button0.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button0.Location = New System.Drawing.Point(213, 8)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(80, 20)
        Me.Button0.TabIndex = 10
        Me.Button0.TabStop = False
        Me.Button0.Text = "Calc IRR"
        '
        'TheLabel4
        '
        Me.TheLabel4.Location = New System.Drawing.Point(8, 136)
        Me.TheLabel4.Name = "TheLabel4"
        Me.TheLabel4.Size = New System.Drawing.Size(128, 20)
        Me.TheLabel4.TabIndex = 9
        Me.TheLabel4.Text = "Periodic amounts (PMT)"
        Me.TheLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TheLabelPeriods
        '
        Me.TheLabelPeriods.Location = New System.Drawing.Point(40, 104)
        Me.TheLabelPeriods.Name = "TheLabelPeriods"
        Me.TheLabelPeriods.Size = New System.Drawing.Size(96, 20)
        Me.TheLabelPeriods.TabIndex = 8
        Me.TheLabelPeriods.Text = "Periods"
        Me.TheLabelPeriods.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TheLabel2
        '
        Me.TheLabel2.Location = New System.Drawing.Point(8, 72)
        Me.TheLabel2.Name = "TheLabel2"
        Me.TheLabel2.Size = New System.Drawing.Size(128, 20)
        Me.TheLabel2.TabIndex = 7
        Me.TheLabel2.Text = "Future value (FV)"
        Me.TheLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TheLabel1
        '
        Me.TheLabel1.Location = New System.Drawing.Point(8, 40)
        Me.TheLabel1.Name = "TheLabel1"
        Me.TheLabel1.Size = New System.Drawing.Size(128, 20)
        Me.TheLabel1.TabIndex = 6
        Me.TheLabel1.Text = "Present value ( PV)"
        Me.TheLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TheLabel0
        '
        Me.TheLabel0.Location = New System.Drawing.Point(8, 8)
        Me.TheLabel0.Name = "TheLabel0"
        Me.TheLabel0.Size = New System.Drawing.Size(128, 20)
        Me.TheLabel0.TabIndex = 5
        Me.TheLabel0.Text = "Annual interest %"
        Me.TheLabel0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Field4
        '
        Me.Field4.Location = New System.Drawing.Point(144, 136)
        Me.Field4.Name = "Field4"
        Me.Field4.Size = New System.Drawing.Size(63, 20)
        Me.Field4.TabIndex = 4
        '
        'Field3
        '
        Me.Field3.Location = New System.Drawing.Point(144, 104)
        Me.Field3.Name = "Field3"
        Me.Field3.Size = New System.Drawing.Size(63, 20)
        Me.Field3.TabIndex = 3
        '
        'Field2
        '
        Me.Field2.Location = New System.Drawing.Point(144, 72)
        Me.Field2.Name = "Field2"
        Me.Field2.Size = New System.Drawing.Size(63, 20)
        Me.Field2.TabIndex = 2
        '
        'Field1
        '
        Me.Field1.Location = New System.Drawing.Point(144, 40)
        Me.Field1.Name = "Field1"
        Me.Field1.Size = New System.Drawing.Size(63, 20)
        Me.Field1.TabIndex = 1
        '
        'Field0
        '
        Me.Field0.Location = New System.Drawing.Point(144, 8)
        Me.Field0.Name = "Field0"
        Me.Field0.Size = New System.Drawing.Size(63, 20)
        Me.Field0.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonNr)
        Me.Panel1.Location = New System.Drawing.Point(350, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 286)
        Me.Panel1.TabIndex = 41
        '
        'ButtonNr
        '
        Me.ButtonNr.Location = New System.Drawing.Point(50, 184)
        Me.ButtonNr.Name = "ButtonNr"
        Me.ButtonNr.Size = New System.Drawing.Size(49, 42)
        Me.ButtonNr.TabIndex = 42
        Me.ButtonNr.Text = "ButtonNr"
        Me.ButtonNr.UseVisualStyleBackColor = True
        '
        'MenuStripInvisible
        '
        Me.MenuStripInvisible.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1})
        Me.MenuStripInvisible.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripInvisible.Name = "MenuStripInvisible"
        Me.MenuStripInvisible.Size = New System.Drawing.Size(559, 24)
        Me.MenuStripInvisible.TabIndex = 42
        Me.MenuStripInvisible.Text = "MenuStrip2"
        Me.MenuStripInvisible.Visible = False
        '
        'UndoToolStripMenuItem1
        '
        Me.UndoToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem2, Me.ToolStripSeparator9, Me.CutToolStripMenuItem2, Me.CopyToolStripMenuItem2, Me.PasteToolStripMenuItem2})
        Me.UndoToolStripMenuItem1.Name = "UndoToolStripMenuItem1"
        Me.UndoToolStripMenuItem1.Size = New System.Drawing.Size(62, 20)
        Me.UndoToolStripMenuItem1.Text = "Invisible"
        '
        'UndoToolStripMenuItem2
        '
        Me.UndoToolStripMenuItem2.Name = "UndoToolStripMenuItem2"
        Me.UndoToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.UndoToolStripMenuItem2.Text = "Undo"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(141, 6)
        '
        'CutToolStripMenuItem2
        '
        Me.CutToolStripMenuItem2.Name = "CutToolStripMenuItem2"
        Me.CutToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.CutToolStripMenuItem2.Text = "Cut"
        '
        'CopyToolStripMenuItem2
        '
        Me.CopyToolStripMenuItem2.Name = "CopyToolStripMenuItem2"
        Me.CopyToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.CopyToolStripMenuItem2.Text = "Copy"
        '
        'PasteToolStripMenuItem2
        '
        Me.PasteToolStripMenuItem2.Name = "PasteToolStripMenuItem2"
        Me.PasteToolStripMenuItem2.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem2.Size = New System.Drawing.Size(144, 22)
        Me.PasteToolStripMenuItem2.Text = "Paste"
        '
        'FormFinance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(559, 369)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ComboBoxDue)
        Me.Controls.Add(Me.ComboBoxYearDays1)
        Me.Controls.Add(Me.ComboBoxCompounding1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxResult)
        Me.Controls.Add(Me.ButtonClear)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.MenuStripInvisible)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(80, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFinance"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.MenuStripInvisible.ResumeLayout(False)
        Me.MenuStripInvisible.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxDue As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxYearDays1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompounding1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxResult As System.Windows.Forms.TextBox
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents TheLabel4 As System.Windows.Forms.Label
    Friend WithEvents TheLabelPeriods As System.Windows.Forms.Label
    Friend WithEvents TheLabel2 As System.Windows.Forms.Label
    Friend WithEvents TheLabel1 As System.Windows.Forms.Label
    Friend WithEvents TheLabel0 As System.Windows.Forms.Label
    Friend WithEvents Field4 As System.Windows.Forms.TextBox
    Friend WithEvents Field3 As System.Windows.Forms.TextBox
    Friend WithEvents Field2 As System.Windows.Forms.TextBox
    Friend WithEvents Field1 As System.Windows.Forms.TextBox
    Friend WithEvents Field0 As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabelCalcDays As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonNr As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents MenuStripInvisible As System.Windows.Forms.MenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
