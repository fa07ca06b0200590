<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMDI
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMDI))
        Me.PanelMenu = New System.Windows.Forms.Panel()
        Me.ButtonMenuOptions = New System.Windows.Forms.Button()
        Me.ButtonMenuHelp = New System.Windows.Forms.Button()
        Me.ButtonMenuFinance = New System.Windows.Forms.Button()
        Me.ButtonMenuCalc = New System.Windows.Forms.Button()
        Me.ButtonMenuGeometry = New System.Windows.Forms.Button()
        Me.ButtonMenuFinance2 = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ButtonClose = New System.Windows.Forms.Button()
        Me.ContextMenuStripHelp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.FAQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegisterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripGeometry = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TrianglerightangleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TriangleIrregularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStripOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MiscellaneousConversionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimCosTanEtcToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabelCopyPaste = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelKeys = New System.Windows.Forms.LinkLabel()
        Me.PanelMenu.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStripHelp.SuspendLayout()
        Me.ContextMenuStripGeometry.SuspendLayout()
        Me.ContextMenuStripOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMenu
        '
        Me.PanelMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.PanelMenu.Controls.Add(Me.ButtonMenuOptions)
        Me.PanelMenu.Controls.Add(Me.ButtonMenuHelp)
        Me.PanelMenu.Controls.Add(Me.ButtonMenuFinance)
        Me.PanelMenu.Controls.Add(Me.ButtonMenuCalc)
        Me.PanelMenu.Controls.Add(Me.ButtonMenuGeometry)
        Me.PanelMenu.Controls.Add(Me.ButtonMenuFinance2)
        Me.PanelMenu.Location = New System.Drawing.Point(2, 2)
        Me.PanelMenu.Name = "PanelMenu"
        Me.PanelMenu.Size = New System.Drawing.Size(530, 46)
        Me.PanelMenu.TabIndex = 121
        '
        'ButtonMenuOptions
        '
        Me.ButtonMenuOptions.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonMenuOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonMenuOptions.Image = CType(resources.GetObject("ButtonMenuOptions.Image"), System.Drawing.Image)
        Me.ButtonMenuOptions.Location = New System.Drawing.Point(344, 3)
        Me.ButtonMenuOptions.Name = "ButtonMenuOptions"
        Me.ButtonMenuOptions.Size = New System.Drawing.Size(80, 40)
        Me.ButtonMenuOptions.TabIndex = 85
        Me.ButtonMenuOptions.TabStop = False
        Me.ButtonMenuOptions.UseVisualStyleBackColor = False
        '
        'ButtonMenuHelp
        '
        Me.ButtonMenuHelp.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonMenuHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonMenuHelp.Image = CType(resources.GetObject("ButtonMenuHelp.Image"), System.Drawing.Image)
        Me.ButtonMenuHelp.Location = New System.Drawing.Point(430, 3)
        Me.ButtonMenuHelp.Name = "ButtonMenuHelp"
        Me.ButtonMenuHelp.Size = New System.Drawing.Size(80, 40)
        Me.ButtonMenuHelp.TabIndex = 84
        Me.ButtonMenuHelp.TabStop = False
        Me.ButtonMenuHelp.UseVisualStyleBackColor = False
        '
        'ButtonMenuFinance
        '
        Me.ButtonMenuFinance.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonMenuFinance.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonMenuFinance.Image = CType(resources.GetObject("ButtonMenuFinance.Image"), System.Drawing.Image)
        Me.ButtonMenuFinance.Location = New System.Drawing.Point(86, 3)
        Me.ButtonMenuFinance.Name = "ButtonMenuFinance"
        Me.ButtonMenuFinance.Size = New System.Drawing.Size(80, 40)
        Me.ButtonMenuFinance.TabIndex = 83
        Me.ButtonMenuFinance.TabStop = False
        Me.ButtonMenuFinance.UseVisualStyleBackColor = False
        '
        'ButtonMenuCalc
        '
        Me.ButtonMenuCalc.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonMenuCalc.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonMenuCalc.Image = CType(resources.GetObject("ButtonMenuCalc.Image"), System.Drawing.Image)
        Me.ButtonMenuCalc.Location = New System.Drawing.Point(2, 3)
        Me.ButtonMenuCalc.Name = "ButtonMenuCalc"
        Me.ButtonMenuCalc.Size = New System.Drawing.Size(80, 40)
        Me.ButtonMenuCalc.TabIndex = 1
        Me.ButtonMenuCalc.TabStop = False
        Me.ButtonMenuCalc.UseVisualStyleBackColor = False
        '
        'ButtonMenuGeometry
        '
        Me.ButtonMenuGeometry.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonMenuGeometry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonMenuGeometry.Image = CType(resources.GetObject("ButtonMenuGeometry.Image"), System.Drawing.Image)
        Me.ButtonMenuGeometry.Location = New System.Drawing.Point(258, 3)
        Me.ButtonMenuGeometry.Name = "ButtonMenuGeometry"
        Me.ButtonMenuGeometry.Size = New System.Drawing.Size(80, 40)
        Me.ButtonMenuGeometry.TabIndex = 55
        Me.ButtonMenuGeometry.TabStop = False
        Me.ButtonMenuGeometry.UseVisualStyleBackColor = False
        '
        'ButtonMenuFinance2
        '
        Me.ButtonMenuFinance2.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonMenuFinance2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonMenuFinance2.Image = CType(resources.GetObject("ButtonMenuFinance2.Image"), System.Drawing.Image)
        Me.ButtonMenuFinance2.Location = New System.Drawing.Point(172, 3)
        Me.ButtonMenuFinance2.Name = "ButtonMenuFinance2"
        Me.ButtonMenuFinance2.Size = New System.Drawing.Size(80, 40)
        Me.ButtonMenuFinance2.TabIndex = 79
        Me.ButtonMenuFinance2.TabStop = False
        Me.ButtonMenuFinance2.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 440)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(684, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 122
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.IsLink = True
        Me.ToolStripStatusLabel2.LinkColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(119, 17)
        Me.ToolStripStatusLabel2.Text = "www.vendor.example"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.White
        Me.ToolStripStatusLabel1.Margin = New System.Windows.Forms.Padding(100, 3, 0, 2)
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(138, 17)
        Me.ToolStripStatusLabel1.Text = "Always review the results."
        '
        'ButtonClose
        '
        Me.ButtonClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonClose.Location = New System.Drawing.Point(592, 411)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(80, 24)
        Me.ButtonClose.TabIndex = 123
        Me.ButtonClose.TabStop = False
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.Visible = False
        '
        'ContextMenuStripHelp
        '
        Me.ContextMenuStripHelp.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripHelp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem2, Me.ToolStripSeparator6, Me.FAQToolStripMenuItem, Me.UpdateToolStripMenuItem, Me.CompanyToolStripMenuItem, Me.ToolStripSeparator7, Me.AboutToolStripMenuItem, Me.ToolStripSeparator8, Me.RegisterToolStripMenuItem1})
        Me.ContextMenuStripHelp.Name = "ContextMenuStripHelp"
        Me.ContextMenuStripHelp.Size = New System.Drawing.Size(304, 178)
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Size = New System.Drawing.Size(303, 26)
        Me.HelpToolStripMenuItem2.Text = "Help"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(300, 6)
        '
        'FAQToolStripMenuItem
        '
        Me.FAQToolStripMenuItem.Name = "FAQToolStripMenuItem"
        Me.FAQToolStripMenuItem.Size = New System.Drawing.Size(303, 26)
        Me.FAQToolStripMenuItem.Text = "Frequently asked questions FAQ"
        '
        'UpdateToolStripMenuItem
        '
        Me.UpdateToolStripMenuItem.Name = "UpdateToolStripMenuItem"
        Me.UpdateToolStripMenuItem.Size = New System.Drawing.Size(303, 26)
        Me.UpdateToolStripMenuItem.Text = "Upgrade information"
        '
        'CompanyToolStripMenuItem
        '
        Me.CompanyToolStripMenuItem.Name = "CompanyToolStripMenuItem"
        Me.CompanyToolStripMenuItem.Size = New System.Drawing.Size(303, 26)
        Me.CompanyToolStripMenuItem.Text = "Daldanor Inc website"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(300, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(303, 26)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(300, 6)
        '
        'RegisterToolStripMenuItem1
        '
        Me.RegisterToolStripMenuItem1.Name = "RegisterToolStripMenuItem1"
        Me.RegisterToolStripMenuItem1.Size = New System.Drawing.Size(303, 26)
        Me.RegisterToolStripMenuItem1.Text = "Register"
        '
        'ContextMenuStripGeometry
        '
        Me.ContextMenuStripGeometry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripGeometry.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TrianglerightangleToolStripMenuItem, Me.TriangleIrregularToolStripMenuItem, Me.ArcToolStripMenuItem})
        Me.ContextMenuStripGeometry.Name = "ContextMenuStripGeometry"
        Me.ContextMenuStripGeometry.Size = New System.Drawing.Size(202, 70)
        '
        'TrianglerightangleToolStripMenuItem
        '
        Me.TrianglerightangleToolStripMenuItem.Name = "TrianglerightangleToolStripMenuItem"
        Me.TrianglerightangleToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TrianglerightangleToolStripMenuItem.Text = "Triangle (Right angle)"
        '
        'TriangleIrregularToolStripMenuItem
        '
        Me.TriangleIrregularToolStripMenuItem.Name = "TriangleIrregularToolStripMenuItem"
        Me.TriangleIrregularToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.TriangleIrregularToolStripMenuItem.Text = "Triangle - irregular"
        '
        'ArcToolStripMenuItem
        '
        Me.ArcToolStripMenuItem.Name = "ArcToolStripMenuItem"
        Me.ArcToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.ArcToolStripMenuItem.Text = "Arc"
        '
        'ContextMenuStripOptions
        '
        Me.ContextMenuStripOptions.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStripOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MiscellaneousConversionsToolStripMenuItem, Me.SimCosTanEtcToolStripMenuItem})
        Me.ContextMenuStripOptions.Name = "ContextMenuStripOptions"
        Me.ContextMenuStripOptions.Size = New System.Drawing.Size(232, 48)
        '
        'MiscellaneousConversionsToolStripMenuItem
        '
        Me.MiscellaneousConversionsToolStripMenuItem.Name = "MiscellaneousConversionsToolStripMenuItem"
        Me.MiscellaneousConversionsToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MiscellaneousConversionsToolStripMenuItem.Text = "Miscellaneous conversions"
        '
        'SimCosTanEtcToolStripMenuItem
        '
        Me.SimCosTanEtcToolStripMenuItem.Name = "SimCosTanEtcToolStripMenuItem"
        Me.SimCosTanEtcToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.SimCosTanEtcToolStripMenuItem.Text = "Sim, cos, tan, etc"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(6, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 21)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Calculator"
        '
        'LinkLabelCopyPaste
        '
        Me.LinkLabelCopyPaste.AutoSize = True
        Me.LinkLabelCopyPaste.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LinkLabelCopyPaste.Location = New System.Drawing.Point(343, 50)
        Me.LinkLabelCopyPaste.Name = "LinkLabelCopyPaste"
        Me.LinkLabelCopyPaste.Size = New System.Drawing.Size(69, 13)
        Me.LinkLabelCopyPaste.TabIndex = 127
        Me.LinkLabelCopyPaste.TabStop = True
        Me.LinkLabelCopyPaste.Text = "Copy/Paste?"
        '
        'LinkLabelKeys
        '
        Me.LinkLabelKeys.AutoSize = True
        Me.LinkLabelKeys.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LinkLabelKeys.Location = New System.Drawing.Point(429, 50)
        Me.LinkLabelKeys.Name = "LinkLabelKeys"
        Me.LinkLabelKeys.Size = New System.Drawing.Size(36, 13)
        Me.LinkLabelKeys.TabIndex = 128
        Me.LinkLabelKeys.TabStop = True
        Me.LinkLabelKeys.Text = "Keys?"
        '
        'FormMDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(684, 462)
        Me.Controls.Add(Me.LinkLabelKeys)
        Me.Controls.Add(Me.LinkLabelCopyPaste)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelMenu)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MaximizeBox = False
        Me.Name = "FormMDI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.WindowsDefaultBounds
        Me.Text = "FormMDI"
        Me.PanelMenu.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStripHelp.ResumeLayout(False)
        Me.ContextMenuStripGeometry.ResumeLayout(False)
        Me.ContextMenuStripOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelMenu As System.Windows.Forms.Panel
    Friend WithEvents ButtonMenuOptions As System.Windows.Forms.Button
    Friend WithEvents ButtonMenuHelp As System.Windows.Forms.Button
    Friend WithEvents ButtonMenuFinance As System.Windows.Forms.Button
    Friend WithEvents ButtonMenuCalc As System.Windows.Forms.Button
    Friend WithEvents ButtonMenuGeometry As System.Windows.Forms.Button
    Friend WithEvents ButtonMenuFinance2 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripHelp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FAQToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RegisterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripGeometry As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TrianglerightangleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TriangleIrregularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStripOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MiscellaneousConversionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimCosTanEtcToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabelCopyPaste As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelKeys As System.Windows.Forms.LinkLabel
End Class
