<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormArc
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormArc))
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextBoxWidth = New System.Windows.Forms.TextBox()
        Me.TextBoxRadius = New System.Windows.Forms.TextBox()
        Me.TextBoxCircumference = New System.Windows.Forms.TextBox()
        Me.TextBoxArea = New System.Windows.Forms.TextBox()
        Me.TextBoxAngle = New System.Windows.Forms.TextBox()
        Me.TextBoxHeight = New System.Windows.Forms.TextBox()
        Me.LabelRadius = New System.Windows.Forms.Label()
        Me.LabelCircumference = New System.Windows.Forms.Label()
        Me.LabelArea = New System.Windows.Forms.Label()
        Me.LabelApothem = New System.Windows.Forms.Label()
        Me.LabelAngle = New System.Windows.Forms.Label()
        Me.TextBoxApothem = New System.Windows.Forms.TextBox()
        Me.LabelWidth = New System.Windows.Forms.Label()
        Me.LabelArc = New System.Windows.Forms.Label()
        Me.LabelHeight = New System.Windows.Forms.Label()
        Me.TextBoxArc = New System.Windows.Forms.TextBox()
        Me.PictureBoxArc = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxUtility = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonNr = New System.Windows.Forms.Button()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.TextBoxInput1 = New System.Windows.Forms.TextBox()
        Me.TextBoxInput2 = New System.Windows.Forms.TextBox()
        Me.MenuStripInvisible = New System.Windows.Forms.MenuStrip()
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBoxArc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.MenuStripInvisible.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TextBoxWidth)
        Me.Panel3.Controls.Add(Me.TextBoxRadius)
        Me.Panel3.Controls.Add(Me.TextBoxCircumference)
        Me.Panel3.Controls.Add(Me.TextBoxArea)
        Me.Panel3.Controls.Add(Me.TextBoxAngle)
        Me.Panel3.Controls.Add(Me.TextBoxHeight)
        Me.Panel3.Controls.Add(Me.LabelRadius)
        Me.Panel3.Controls.Add(Me.LabelCircumference)
        Me.Panel3.Controls.Add(Me.LabelArea)
        Me.Panel3.Controls.Add(Me.LabelApothem)
        Me.Panel3.Controls.Add(Me.LabelAngle)
        Me.Panel3.Controls.Add(Me.TextBoxApothem)
        Me.Panel3.Controls.Add(Me.LabelWidth)
        Me.Panel3.Controls.Add(Me.LabelArc)
        Me.Panel3.Controls.Add(Me.LabelHeight)
        Me.Panel3.Controls.Add(Me.TextBoxArc)
        Me.Panel3.Location = New System.Drawing.Point(665, 89)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(194, 206)
        Me.Panel3.TabIndex = 53
        '
        'TextBoxWidth
        '
        Me.TextBoxWidth.Location = New System.Drawing.Point(104, 104)
        Me.TextBoxWidth.Name = "TextBoxWidth"
        Me.TextBoxWidth.ReadOnly = True
        Me.TextBoxWidth.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxWidth.TabIndex = 23
        Me.TextBoxWidth.TabStop = False
        '
        'TextBoxRadius
        '
        Me.TextBoxRadius.Location = New System.Drawing.Point(104, 2)
        Me.TextBoxRadius.Name = "TextBoxRadius"
        Me.TextBoxRadius.ReadOnly = True
        Me.TextBoxRadius.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxRadius.TabIndex = 19
        Me.TextBoxRadius.TabStop = False
        '
        'TextBoxCircumference
        '
        Me.TextBoxCircumference.Location = New System.Drawing.Point(104, 29)
        Me.TextBoxCircumference.Name = "TextBoxCircumference"
        Me.TextBoxCircumference.ReadOnly = True
        Me.TextBoxCircumference.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxCircumference.TabIndex = 20
        Me.TextBoxCircumference.TabStop = False
        '
        'TextBoxArea
        '
        Me.TextBoxArea.Location = New System.Drawing.Point(104, 54)
        Me.TextBoxArea.Name = "TextBoxArea"
        Me.TextBoxArea.ReadOnly = True
        Me.TextBoxArea.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxArea.TabIndex = 21
        Me.TextBoxArea.TabStop = False
        '
        'TextBoxAngle
        '
        Me.TextBoxAngle.Location = New System.Drawing.Point(104, 79)
        Me.TextBoxAngle.Name = "TextBoxAngle"
        Me.TextBoxAngle.ReadOnly = True
        Me.TextBoxAngle.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxAngle.TabIndex = 22
        Me.TextBoxAngle.TabStop = False
        '
        'TextBoxHeight
        '
        Me.TextBoxHeight.Location = New System.Drawing.Point(104, 129)
        Me.TextBoxHeight.Name = "TextBoxHeight"
        Me.TextBoxHeight.ReadOnly = True
        Me.TextBoxHeight.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxHeight.TabIndex = 24
        Me.TextBoxHeight.TabStop = False
        '
        'LabelRadius
        '
        Me.LabelRadius.AutoSize = True
        Me.LabelRadius.Location = New System.Drawing.Point(7, 5)
        Me.LabelRadius.Name = "LabelRadius"
        Me.LabelRadius.Size = New System.Drawing.Size(43, 13)
        Me.LabelRadius.TabIndex = 25
        Me.LabelRadius.Text = " Radius"
        Me.LabelRadius.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCircumference
        '
        Me.LabelCircumference.AutoSize = True
        Me.LabelCircumference.Location = New System.Drawing.Point(7, 32)
        Me.LabelCircumference.Name = "LabelCircumference"
        Me.LabelCircumference.Size = New System.Drawing.Size(75, 13)
        Me.LabelCircumference.TabIndex = 26
        Me.LabelCircumference.Text = "Circumference"
        Me.LabelCircumference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = True
        Me.LabelArea.Location = New System.Drawing.Point(7, 57)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Size = New System.Drawing.Size(47, 13)
        Me.LabelArea.TabIndex = 27
        Me.LabelArea.Text = "Arc area"
        Me.LabelArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelApothem
        '
        Me.LabelApothem.AutoSize = True
        Me.LabelApothem.Location = New System.Drawing.Point(7, 157)
        Me.LabelApothem.Name = "LabelApothem"
        Me.LabelApothem.Size = New System.Drawing.Size(49, 13)
        Me.LabelApothem.TabIndex = 34
        Me.LabelApothem.Text = "Apothem"
        Me.LabelApothem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelAngle
        '
        Me.LabelAngle.AutoSize = True
        Me.LabelAngle.Location = New System.Drawing.Point(7, 82)
        Me.LabelAngle.Name = "LabelAngle"
        Me.LabelAngle.Size = New System.Drawing.Size(69, 13)
        Me.LabelAngle.TabIndex = 28
        Me.LabelAngle.Text = "Central angle"
        Me.LabelAngle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxApothem
        '
        Me.TextBoxApothem.Location = New System.Drawing.Point(104, 154)
        Me.TextBoxApothem.Name = "TextBoxApothem"
        Me.TextBoxApothem.ReadOnly = True
        Me.TextBoxApothem.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxApothem.TabIndex = 33
        Me.TextBoxApothem.TabStop = False
        '
        'LabelWidth
        '
        Me.LabelWidth.AutoSize = True
        Me.LabelWidth.Location = New System.Drawing.Point(7, 107)
        Me.LabelWidth.Name = "LabelWidth"
        Me.LabelWidth.Size = New System.Drawing.Size(71, 13)
        Me.LabelWidth.TabIndex = 29
        Me.LabelWidth.Text = "Width (chord)"
        Me.LabelWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelArc
        '
        Me.LabelArc.AutoSize = True
        Me.LabelArc.Location = New System.Drawing.Point(7, 182)
        Me.LabelArc.Name = "LabelArc"
        Me.LabelArc.Size = New System.Drawing.Size(55, 13)
        Me.LabelArc.TabIndex = 32
        Me.LabelArc.Text = "Arc length"
        Me.LabelArc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelHeight
        '
        Me.LabelHeight.AutoSize = True
        Me.LabelHeight.Location = New System.Drawing.Point(7, 132)
        Me.LabelHeight.Name = "LabelHeight"
        Me.LabelHeight.Size = New System.Drawing.Size(55, 13)
        Me.LabelHeight.TabIndex = 30
        Me.LabelHeight.Text = "Arc height"
        Me.LabelHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxArc
        '
        Me.TextBoxArc.Location = New System.Drawing.Point(104, 179)
        Me.TextBoxArc.Name = "TextBoxArc"
        Me.TextBoxArc.ReadOnly = True
        Me.TextBoxArc.Size = New System.Drawing.Size(78, 20)
        Me.TextBoxArc.TabIndex = 31
        Me.TextBoxArc.TabStop = False
        '
        'PictureBoxArc
        '
        Me.PictureBoxArc.Location = New System.Drawing.Point(186, 221)
        Me.PictureBoxArc.Name = "PictureBoxArc"
        Me.PictureBoxArc.Size = New System.Drawing.Size(126, 126)
        Me.PictureBoxArc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxArc.TabIndex = 52
        Me.PictureBoxArc.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(8, 223)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(138, 15)
        Me.Label13.TabIndex = 51
        Me.Label13.Text = "Specify two (2) elements"
        '
        'TextBoxUtility
        '
        Me.TextBoxUtility.Location = New System.Drawing.Point(505, 114)
        Me.TextBoxUtility.Name = "TextBoxUtility"
        Me.TextBoxUtility.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxUtility.TabIndex = 44
        Me.TextBoxUtility.TabStop = False
        Me.TextBoxUtility.Text = "Utility for custom NumberTextbox"
        Me.TextBoxUtility.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(8, 271)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(108, 24)
        Me.ComboBox2.TabIndex = 48
        Me.ComboBox2.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(8, 241)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(108, 24)
        Me.ComboBox1.TabIndex = 47
        Me.ComboBox1.TabStop = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 319)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(108, 24)
        Me.Button6.TabIndex = 46
        Me.Button6.TabStop = False
        Me.Button6.Text = "Calculate"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 200)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 45
        Me.PictureBox2.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonNr)
        Me.Panel1.Location = New System.Drawing.Point(350, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 236)
        Me.Panel1.TabIndex = 54
        '
        'ButtonNr
        '
        Me.ButtonNr.Location = New System.Drawing.Point(50, 184)
        Me.ButtonNr.Name = "ButtonNr"
        Me.ButtonNr.Size = New System.Drawing.Size(49, 42)
        Me.ButtonNr.TabIndex = 42
        Me.ButtonNr.TabStop = False
        Me.ButtonNr.Text = "ButtonNr"
        Me.ButtonNr.UseVisualStyleBackColor = True
        '
        'LabelResult
        '
        Me.LabelResult.AutoSize = True
        Me.LabelResult.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelResult.Location = New System.Drawing.Point(347, 254)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.Size = New System.Drawing.Size(49, 14)
        Me.LabelResult.TabIndex = 55
        Me.LabelResult.Text = "Result"
        '
        'TextBoxInput1
        '
        Me.TextBoxInput1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxInput1.Location = New System.Drawing.Point(564, 309)
        Me.TextBoxInput1.Name = "TextBoxInput1"
        Me.TextBoxInput1.Size = New System.Drawing.Size(85, 23)
        Me.TextBoxInput1.TabIndex = 56
        '
        'TextBoxInput2
        '
        Me.TextBoxInput2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxInput2.Location = New System.Drawing.Point(564, 335)
        Me.TextBoxInput2.Name = "TextBoxInput2"
        Me.TextBoxInput2.Size = New System.Drawing.Size(85, 23)
        Me.TextBoxInput2.TabIndex = 57
        '
        'MenuStripInvisible
        '
        Me.MenuStripInvisible.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1})
        Me.MenuStripInvisible.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripInvisible.Name = "MenuStripInvisible"
        Me.MenuStripInvisible.Size = New System.Drawing.Size(972, 24)
        Me.MenuStripInvisible.TabIndex = 58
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
        'FormArc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(972, 374)
        Me.ControlBox = False
        Me.Controls.Add(Me.MenuStripInvisible)
        Me.Controls.Add(Me.TextBoxInput2)
        Me.Controls.Add(Me.TextBoxInput1)
        Me.Controls.Add(Me.LabelResult)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBoxArc)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TextBoxUtility)
        Me.Controls.Add(Me.ComboBox2)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.PictureBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormArc"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBoxArc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.MenuStripInvisible.ResumeLayout(False)
        Me.MenuStripInvisible.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxWidth As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxRadius As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxCircumference As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxArea As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAngle As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxHeight As System.Windows.Forms.TextBox
    Friend WithEvents LabelRadius As System.Windows.Forms.Label
    Friend WithEvents LabelCircumference As System.Windows.Forms.Label
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents LabelApothem As System.Windows.Forms.Label
    Friend WithEvents LabelAngle As System.Windows.Forms.Label
    Friend WithEvents TextBoxApothem As System.Windows.Forms.TextBox
    Friend WithEvents LabelWidth As System.Windows.Forms.Label
    Friend WithEvents LabelArc As System.Windows.Forms.Label
    Friend WithEvents LabelHeight As System.Windows.Forms.Label
    Friend WithEvents TextBoxArc As System.Windows.Forms.TextBox
    Friend WithEvents PictureBoxArc As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TextBoxUtility As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonNr As System.Windows.Forms.Button
    Friend WithEvents LabelResult As System.Windows.Forms.Label
    Friend WithEvents TextBoxInput1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxInput2 As System.Windows.Forms.TextBox
    Friend WithEvents MenuStripInvisible As System.Windows.Forms.MenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
