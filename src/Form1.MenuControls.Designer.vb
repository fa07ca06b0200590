Partial Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonClr As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Power3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Power4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Power5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Power6ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Power7ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Power8ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip3 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SinToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonMemory3 As System.Windows.Forms.Button
    Friend WithEvents ButtonMemory2 As System.Windows.Forms.Button
    Friend WithEvents MenuStripInvisible As System.Windows.Forms.MenuStrip
    Friend WithEvents UndoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinkLabelCopy As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonGeom As System.Windows.Forms.Button
    Friend WithEvents ButtonConversions As System.Windows.Forms.Button
    Friend WithEvents ButtonNrDays As System.Windows.Forms.Button
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonRegister As System.Windows.Forms.Button
    Friend WithEvents ButtonAbout As System.Windows.Forms.Button
    Friend WithEvents ButtonUpgradeInfo As System.Windows.Forms.Button
    Friend WithEvents ButtonFAQ As System.Windows.Forms.Button
    Friend WithEvents ButtonHelp As System.Windows.Forms.Button
    Friend WithEvents ComboBoxYearDays As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompounding As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxYearDays1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxCompounding1 As System.Windows.Forms.ComboBox

End Class
