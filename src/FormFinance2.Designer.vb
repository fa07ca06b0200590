<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormFinance2
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ComboBoxYearDays = New System.Windows.Forms.ComboBox
        Me.ComboBoxCompounding = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.ButtonClear2 = New System.Windows.Forms.Button
        Me.PanelData = New System.Windows.Forms.Panel
        Me.ButtonTotal = New System.Windows.Forms.Button
        Me.ButtonFV = New System.Windows.Forms.Button
        Me.TextBoxInterest = New System.Windows.Forms.TextBox
        Me.ButtonPV = New System.Windows.Forms.Button
        Me.TextBoxResult2 = New System.Windows.Forms.TextBox
        Me.ButtonIRR = New System.Windows.Forms.Button
        Me.LabelPeriod = New System.Windows.Forms.Label
        Me.ButtonInsertRow = New System.Windows.Forms.Button
        Me.ButtonDeleteRow = New System.Windows.Forms.Button
        Me.TextBoxData2 = New System.Windows.Forms.TextBox
        Me.TextBoxData1 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ButtonNr = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStripInvisible = New System.Windows.Forms.MenuStrip
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelData.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MenuStripInvisible.SuspendLayout()
        Me.SuspendLayout()
        '
        'ComboBoxYearDays
        '
        Me.ComboBoxYearDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxYearDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxYearDays.FormattingEnabled = True
        Me.ComboBoxYearDays.Location = New System.Drawing.Point(194, 8)
        Me.ComboBoxYearDays.Name = "ComboBoxYearDays"
        Me.ComboBoxYearDays.Size = New System.Drawing.Size(116, 24)
        Me.ComboBoxYearDays.TabIndex = 47
        Me.ComboBoxYearDays.TabStop = False
        '
        'ComboBoxCompounding
        '
        Me.ComboBoxCompounding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompounding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCompounding.FormattingEnabled = True
        Me.ComboBoxCompounding.Location = New System.Drawing.Point(12, 8)
        Me.ComboBoxCompounding.Name = "ComboBoxCompounding"
        Me.ComboBoxCompounding.Size = New System.Drawing.Size(176, 24)
        Me.ComboBoxCompounding.TabIndex = 46
        Me.ComboBoxCompounding.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(9, 60)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 18)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Interest %"
        Me.ToolTip1.SetToolTip(Me.Label9, "Annual interest rate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(format 0.00)")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(185, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 28)
        Me.Label2.TabIndex = 42
        Me.Label2.Text = "No of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "periods"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(105, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 30)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Periodic amounts"
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(123, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(20, 199)
        Me.VScrollBar1.TabIndex = 22
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(249, 267)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(55, 13)
        Me.LinkLabel1.TabIndex = 45
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Copy data"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, "Copy the data table to clipboard")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 311)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(152, 16)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Result"
        '
        'ButtonClear2
        '
        Me.ButtonClear2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonClear2.Location = New System.Drawing.Point(8, 256)
        Me.ButtonClear2.Name = "ButtonClear2"
        Me.ButtonClear2.Size = New System.Drawing.Size(70, 24)
        Me.ButtonClear2.TabIndex = 40
        Me.ButtonClear2.TabStop = False
        Me.ButtonClear2.Text = "Clear"
        '
        'PanelData
        '
        Me.PanelData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelData.Controls.Add(Me.VScrollBar1)
        Me.PanelData.Location = New System.Drawing.Point(100, 81)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(146, 199)
        Me.PanelData.TabIndex = 39
        '
        'ButtonTotal
        '
        Me.ButtonTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonTotal.Location = New System.Drawing.Point(252, 185)
        Me.ButtonTotal.Name = "ButtonTotal"
        Me.ButtonTotal.Size = New System.Drawing.Size(70, 24)
        Me.ButtonTotal.TabIndex = 38
        Me.ButtonTotal.TabStop = False
        Me.ButtonTotal.Text = "Calc total"
        '
        'ButtonFV
        '
        Me.ButtonFV.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonFV.Location = New System.Drawing.Point(252, 150)
        Me.ButtonFV.Name = "ButtonFV"
        Me.ButtonFV.Size = New System.Drawing.Size(70, 24)
        Me.ButtonFV.TabIndex = 37
        Me.ButtonFV.TabStop = False
        Me.ButtonFV.Text = "Calc FV"
        '
        'TextBoxInterest
        '
        Me.TextBoxInterest.Location = New System.Drawing.Point(8, 81)
        Me.TextBoxInterest.Name = "TextBoxInterest"
        Me.TextBoxInterest.Size = New System.Drawing.Size(70, 20)
        Me.TextBoxInterest.TabIndex = 36
        Me.TextBoxInterest.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxInterest, "Annual interest rate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(format 0.00)")
        '
        'ButtonPV
        '
        Me.ButtonPV.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPV.Location = New System.Drawing.Point(252, 115)
        Me.ButtonPV.Name = "ButtonPV"
        Me.ButtonPV.Size = New System.Drawing.Size(70, 24)
        Me.ButtonPV.TabIndex = 35
        Me.ButtonPV.TabStop = False
        Me.ButtonPV.Text = "Calc PV"
        '
        'TextBoxResult2
        '
        Me.TextBoxResult2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxResult2.Location = New System.Drawing.Point(8, 330)
        Me.TextBoxResult2.Name = "TextBoxResult2"
        Me.TextBoxResult2.ReadOnly = True
        Me.TextBoxResult2.Size = New System.Drawing.Size(491, 25)
        Me.TextBoxResult2.TabIndex = 34
        Me.TextBoxResult2.TabStop = False
        '
        'ButtonIRR
        '
        Me.ButtonIRR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonIRR.Location = New System.Drawing.Point(252, 80)
        Me.ButtonIRR.Name = "ButtonIRR"
        Me.ButtonIRR.Size = New System.Drawing.Size(70, 24)
        Me.ButtonIRR.TabIndex = 33
        Me.ButtonIRR.TabStop = False
        Me.ButtonIRR.Text = "Calc IRR"
        '
        'LabelPeriod
        '
        Me.LabelPeriod.Location = New System.Drawing.Point(6, 119)
        Me.LabelPeriod.Name = "LabelPeriod"
        Me.LabelPeriod.Size = New System.Drawing.Size(80, 16)
        Me.LabelPeriod.TabIndex = 32
        Me.LabelPeriod.Text = "Period"
        '
        'ButtonInsertRow
        '
        Me.ButtonInsertRow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonInsertRow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonInsertRow.Location = New System.Drawing.Point(8, 160)
        Me.ButtonInsertRow.Name = "ButtonInsertRow"
        Me.ButtonInsertRow.Size = New System.Drawing.Size(70, 24)
        Me.ButtonInsertRow.TabIndex = 31
        Me.ButtonInsertRow.TabStop = False
        Me.ButtonInsertRow.Text = "Insert row"
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(8, 190)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(70, 24)
        Me.ButtonDeleteRow.TabIndex = 30
        Me.ButtonDeleteRow.TabStop = False
        Me.ButtonDeleteRow.Text = "Delete row"
        '
        'TextBoxData2
        '
        Me.TextBoxData2.Location = New System.Drawing.Point(580, 14)
        Me.TextBoxData2.Name = "TextBoxData2"
        Me.TextBoxData2.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxData2.TabIndex = 49
        '
        'TextBoxData1
        '
        Me.TextBoxData1.Location = New System.Drawing.Point(509, 40)
        Me.TextBoxData1.Name = "TextBoxData1"
        Me.TextBoxData1.Size = New System.Drawing.Size(111, 20)
        Me.TextBoxData1.TabIndex = 48
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonNr)
        Me.Panel1.Location = New System.Drawing.Point(350, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 286)
        Me.Panel1.TabIndex = 50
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
        Me.MenuStripInvisible.Size = New System.Drawing.Size(652, 24)
        Me.MenuStripInvisible.TabIndex = 51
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
        'FormFinance2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(652, 432)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBoxData2)
        Me.Controls.Add(Me.TextBoxData1)
        Me.Controls.Add(Me.ComboBoxYearDays)
        Me.Controls.Add(Me.ComboBoxCompounding)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ButtonClear2)
        Me.Controls.Add(Me.PanelData)
        Me.Controls.Add(Me.ButtonTotal)
        Me.Controls.Add(Me.ButtonFV)
        Me.Controls.Add(Me.TextBoxInterest)
        Me.Controls.Add(Me.ButtonPV)
        Me.Controls.Add(Me.TextBoxResult2)
        Me.Controls.Add(Me.ButtonIRR)
        Me.Controls.Add(Me.LabelPeriod)
        Me.Controls.Add(Me.ButtonInsertRow)
        Me.Controls.Add(Me.ButtonDeleteRow)
        Me.Controls.Add(Me.MenuStripInvisible)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 80)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormFinance2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.PanelData.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.MenuStripInvisible.ResumeLayout(False)
        Me.MenuStripInvisible.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ComboBoxYearDays As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompounding As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ButtonClear2 As System.Windows.Forms.Button
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents ButtonTotal As System.Windows.Forms.Button
    Friend WithEvents ButtonFV As System.Windows.Forms.Button
    Friend WithEvents TextBoxInterest As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPV As System.Windows.Forms.Button
    Friend WithEvents TextBoxResult2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonIRR As System.Windows.Forms.Button
    Friend WithEvents LabelPeriod As System.Windows.Forms.Label
    Friend WithEvents ButtonInsertRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents TextBoxData2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxData1 As System.Windows.Forms.TextBox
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
