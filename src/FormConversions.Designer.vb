<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormConversions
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonNr = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ButtonConversion = New System.Windows.Forms.Button()
        Me.ButtonCos = New System.Windows.Forms.Button()
        Me.LabelResult = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MenuStripInvisible = New System.Windows.Forms.MenuStrip()
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Panel1.SuspendLayout()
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
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(80, 20)
        Me.TextBox1.TabIndex = 54
        '
        'ButtonConversion
        '
        Me.ButtonConversion.Enabled = False
        Me.ButtonConversion.Location = New System.Drawing.Point(8, 59)
        Me.ButtonConversion.Name = "ButtonConversion"
        Me.ButtonConversion.Size = New System.Drawing.Size(80, 24)
        Me.ButtonConversion.TabIndex = 55
        Me.ButtonConversion.Text = "Conversions"
        Me.ButtonConversion.UseVisualStyleBackColor = True
        '
        'ButtonCos
        '
        Me.ButtonCos.Enabled = False
        Me.ButtonCos.Location = New System.Drawing.Point(8, 89)
        Me.ButtonCos.Name = "ButtonCos"
        Me.ButtonCos.Size = New System.Drawing.Size(80, 24)
        Me.ButtonCos.TabIndex = 56
        Me.ButtonCos.Text = "Sin, cos, tan ..."
        Me.ButtonCos.UseVisualStyleBackColor = True
        '
        'LabelResult
        '
        Me.LabelResult.AutoSize = True
        Me.LabelResult.Location = New System.Drawing.Point(113, 9)
        Me.LabelResult.Name = "LabelResult"
        Me.LabelResult.Size = New System.Drawing.Size(37, 13)
        Me.LabelResult.TabIndex = 57
        Me.LabelResult.Text = "Result"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Enter a value:"
        '
        'MenuStripInvisible
        '
        Me.MenuStripInvisible.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1})
        Me.MenuStripInvisible.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripInvisible.Name = "MenuStripInvisible"
        Me.MenuStripInvisible.Size = New System.Drawing.Size(506, 24)
        Me.MenuStripInvisible.TabIndex = 59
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
        'FormConversions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(506, 446)
        Me.ControlBox = False
        Me.Controls.Add(Me.MenuStripInvisible)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelResult)
        Me.Controls.Add(Me.ButtonCos)
        Me.Controls.Add(Me.ButtonConversion)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormConversions"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Panel1.ResumeLayout(False)
        Me.MenuStripInvisible.ResumeLayout(False)
        Me.MenuStripInvisible.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ButtonNr As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonConversion As System.Windows.Forms.Button
    Friend WithEvents ButtonCos As System.Windows.Forms.Button
    Friend WithEvents LabelResult As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MenuStripInvisible As System.Windows.Forms.MenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
