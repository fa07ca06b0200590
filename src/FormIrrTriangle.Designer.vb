<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormIrrTriangle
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormIrrTriangle))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonNr = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.LabelArea = New System.Windows.Forms.Label()
        Me.LabelAngles = New System.Windows.Forms.Label()
        Me.LabelHeights = New System.Windows.Forms.Label()
        Me.LabelSides = New System.Windows.Forms.Label()
        Me.TextBoxSideC = New System.Windows.Forms.TextBox()
        Me.TextBoxSideB = New System.Windows.Forms.TextBox()
        Me.TextBoxSideA = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BoxSideA = New System.Windows.Forms.ListBox()
        Me.BoxSideB = New System.Windows.Forms.ListBox()
        Me.BoxSideC = New System.Windows.Forms.ListBox()
        Me.MenuStripInvisible = New System.Windows.Forms.MenuStrip()
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripInvisible.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Panel1.Controls.Add(Me.ButtonNr)
        Me.Panel1.Location = New System.Drawing.Point(350, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(149, 286)
        Me.Panel1.TabIndex = 53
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
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.LabelArea)
        Me.Panel3.Controls.Add(Me.LabelAngles)
        Me.Panel3.Controls.Add(Me.LabelHeights)
        Me.Panel3.Controls.Add(Me.LabelSides)
        Me.Panel3.Location = New System.Drawing.Point(4, 290)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(548, 100)
        Me.Panel3.TabIndex = 61
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = True
        Me.LabelArea.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelArea.Location = New System.Drawing.Point(1, 69)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Size = New System.Drawing.Size(70, 15)
        Me.LabelArea.TabIndex = 3
        Me.LabelArea.Text = "LabelArea"
        '
        'LabelAngles
        '
        Me.LabelAngles.AutoSize = True
        Me.LabelAngles.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAngles.Location = New System.Drawing.Point(1, 47)
        Me.LabelAngles.Name = "LabelAngles"
        Me.LabelAngles.Size = New System.Drawing.Size(84, 15)
        Me.LabelAngles.TabIndex = 2
        Me.LabelAngles.Text = "LabelAngles"
        '
        'LabelHeights
        '
        Me.LabelHeights.AutoSize = True
        Me.LabelHeights.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeights.Location = New System.Drawing.Point(1, 25)
        Me.LabelHeights.Name = "LabelHeights"
        Me.LabelHeights.Size = New System.Drawing.Size(91, 15)
        Me.LabelHeights.TabIndex = 1
        Me.LabelHeights.Text = "LabelHeights"
        '
        'LabelSides
        '
        Me.LabelSides.AutoSize = True
        Me.LabelSides.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSides.Location = New System.Drawing.Point(1, 3)
        Me.LabelSides.Name = "LabelSides"
        Me.LabelSides.Size = New System.Drawing.Size(77, 15)
        Me.LabelSides.TabIndex = 0
        Me.LabelSides.Text = "LabelSides"
        '
        'TextBoxSideC
        '
        Me.TextBoxSideC.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSideC.Location = New System.Drawing.Point(171, 260)
        Me.TextBoxSideC.Name = "TextBoxSideC"
        Me.TextBoxSideC.Size = New System.Drawing.Size(75, 23)
        Me.TextBoxSideC.TabIndex = 2
        '
        'TextBoxSideB
        '
        Me.TextBoxSideB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSideB.Location = New System.Drawing.Point(90, 260)
        Me.TextBoxSideB.Name = "TextBoxSideB"
        Me.TextBoxSideB.Size = New System.Drawing.Size(75, 23)
        Me.TextBoxSideB.TabIndex = 1
        '
        'TextBoxSideA
        '
        Me.TextBoxSideA.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSideA.Location = New System.Drawing.Point(8, 260)
        Me.TextBoxSideA.Name = "TextBoxSideA"
        Me.TextBoxSideA.Size = New System.Drawing.Size(76, 23)
        Me.TextBoxSideA.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(252, 260)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(85, 25)
        Me.Button1.TabIndex = 54
        Me.Button1.TabStop = False
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(201, 106)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 78)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "Click on triangle image." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Specify all three sides, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "either length or a" & _
            "ngles." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "If AB is more that 90," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "rotate the tria" & _
            "ngle." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Limitations apply."
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Cross
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(176, 176)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 63
        Me.PictureBox1.TabStop = False
        '
        'BoxSideA
        '
        Me.BoxSideA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSideA.FormattingEnabled = True
        Me.BoxSideA.ItemHeight = 17
        Me.BoxSideA.Location = New System.Drawing.Point(8, 216)
        Me.BoxSideA.Name = "BoxSideA"
        Me.BoxSideA.Size = New System.Drawing.Size(76, 38)
        Me.BoxSideA.TabIndex = 64
        Me.BoxSideA.TabStop = False
        '
        'BoxSideB
        '
        Me.BoxSideB.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSideB.FormattingEnabled = True
        Me.BoxSideB.ItemHeight = 17
        Me.BoxSideB.Location = New System.Drawing.Point(90, 216)
        Me.BoxSideB.Name = "BoxSideB"
        Me.BoxSideB.Size = New System.Drawing.Size(75, 38)
        Me.BoxSideB.TabIndex = 65
        Me.BoxSideB.TabStop = False
        '
        'BoxSideC
        '
        Me.BoxSideC.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSideC.FormattingEnabled = True
        Me.BoxSideC.ItemHeight = 17
        Me.BoxSideC.Location = New System.Drawing.Point(171, 216)
        Me.BoxSideC.Name = "BoxSideC"
        Me.BoxSideC.Size = New System.Drawing.Size(75, 38)
        Me.BoxSideC.TabIndex = 66
        Me.BoxSideC.TabStop = False
        '
        'MenuStripInvisible
        '
        Me.MenuStripInvisible.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1})
        Me.MenuStripInvisible.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripInvisible.Name = "MenuStripInvisible"
        Me.MenuStripInvisible.Size = New System.Drawing.Size(564, 24)
        Me.MenuStripInvisible.TabIndex = 67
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
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(5, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Select side or angle:"
        '
        'FormIrrTriangle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(564, 392)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.MenuStripInvisible)
        Me.Controls.Add(Me.BoxSideC)
        Me.Controls.Add(Me.BoxSideB)
        Me.Controls.Add(Me.BoxSideA)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TextBoxSideC)
        Me.Controls.Add(Me.TextBoxSideB)
        Me.Controls.Add(Me.TextBoxSideA)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormIrrTriangle"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripInvisible.ResumeLayout(False)
        Me.MenuStripInvisible.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonNr As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxSideC As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSideB As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSideA As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BoxSideA As System.Windows.Forms.ListBox
    Friend WithEvents BoxSideB As System.Windows.Forms.ListBox
    Friend WithEvents BoxSideC As System.Windows.Forms.ListBox
    Friend WithEvents LabelArea As System.Windows.Forms.Label
    Friend WithEvents LabelAngles As System.Windows.Forms.Label
    Friend WithEvents LabelHeights As System.Windows.Forms.Label
    Friend WithEvents LabelSides As System.Windows.Forms.Label
    Friend WithEvents MenuStripInvisible As System.Windows.Forms.MenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
