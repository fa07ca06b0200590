Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LinkLabelCopy = New System.Windows.Forms.LinkLabel()
        Me.ButtonClr = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ButtonRollback = New System.Windows.Forms.Button()
        Me.ListBoxPaperTape = New System.Windows.Forms.ListBox()
        Me.TextBoxTotal = New System.Windows.Forms.TextBox()
        Me.TextBoxAmount = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxMemory = New System.Windows.Forms.GroupBox()
        Me.ButtonMemory3 = New System.Windows.Forms.Button()
        Me.ButtonMemory2 = New System.Windows.Forms.Button()
        Me.ButtonMemory = New System.Windows.Forms.Button()
        Me.ButtonApply3 = New System.Windows.Forms.Button()
        Me.ButtonApply2 = New System.Windows.Forms.Button()
        Me.ButtonApply1 = New System.Windows.Forms.Button()
        Me.TextBoxMemory3 = New System.Windows.Forms.TextBox()
        Me.TextBoxMemory2 = New System.Windows.Forms.TextBox()
        Me.TextBoxMemory1 = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBoxDue = New System.Windows.Forms.ComboBox()
        Me.ComboBoxYearDays1 = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompounding1 = New System.Windows.Forms.ComboBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxResult = New System.Windows.Forms.TextBox()
        Me.ButtonClear = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonDayCalculator = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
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
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.ComboBoxYearDays = New System.Windows.Forms.ComboBox()
        Me.ComboBoxCompounding = New System.Windows.Forms.ComboBox()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonClear2 = New System.Windows.Forms.Button()
        Me.TextBoxData2 = New System.Windows.Forms.TextBox()
        Me.TextBoxData1 = New System.Windows.Forms.TextBox()
        Me.PanelData = New System.Windows.Forms.Panel()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        Me.ButtonTotal = New System.Windows.Forms.Button()
        Me.ButtonFV = New System.Windows.Forms.Button()
        Me.TextBoxInterest = New System.Windows.Forms.TextBox()
        Me.ButtonPV = New System.Windows.Forms.Button()
        Me.TextBoxResult2 = New System.Windows.Forms.TextBox()
        Me.ButtonIRR = New System.Windows.Forms.Button()
        Me.LabelPeriod = New System.Windows.Forms.Label()
        Me.ButtonInsertRow = New System.Windows.Forms.Button()
        Me.ButtonDeleteRow = New System.Windows.Forms.Button()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.TrigListBox1 = New System.Windows.Forms.ListBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TrigListBox2 = New System.Windows.Forms.ListBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TrigTextBox1 = New System.Windows.Forms.TextBox()
        Me.TrigTextBox2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ButtonSinCosTan = New System.Windows.Forms.Button()
        Me.ButtonTriangleCalc = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TrigTextBox4 = New System.Windows.Forms.TextBox()
        Me.TrigTextBox3 = New System.Windows.Forms.TextBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TrigButton6 = New System.Windows.Forms.Button()
        Me.TrigButton5 = New System.Windows.Forms.Button()
        Me.TrigButton4 = New System.Windows.Forms.Button()
        Me.TrigButton3 = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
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
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxUtility = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.ButtonGeom = New System.Windows.Forms.Button()
        Me.ButtonConversions = New System.Windows.Forms.Button()
        Me.ButtonNrDays = New System.Windows.Forms.Button()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.ButtonRegister = New System.Windows.Forms.Button()
        Me.ButtonAbout = New System.Windows.Forms.Button()
        Me.ButtonUpgradeInfo = New System.Windows.Forms.Button()
        Me.ButtonFAQ = New System.Windows.Forms.Button()
        Me.ButtonHelp = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Power3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Power4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Power5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Power6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Power7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Power8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip3 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SinToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripInvisible = New System.Windows.Forms.MenuStrip()
        Me.UndoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UndoToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.CutToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasteToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip2 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxMemory.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.PanelData.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBoxArc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.ContextMenuStrip3.SuspendLayout()
        Me.MenuStripInvisible.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.ItemSize = New System.Drawing.Size(48, 24)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(456, 440)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.LinkLabelCopy)
        Me.TabPage1.Controls.Add(Me.ButtonClr)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.ButtonRollback)
        Me.TabPage1.Controls.Add(Me.ListBoxPaperTape)
        Me.TabPage1.Controls.Add(Me.TextBoxTotal)
        Me.TabPage1.Controls.Add(Me.TextBoxAmount)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.GroupBoxMemory)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(448, 408)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Calc"
        '
        'LinkLabelCopy
        '
        Me.LinkLabelCopy.AutoSize = True
        Me.LinkLabelCopy.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LinkLabelCopy.Location = New System.Drawing.Point(395, 267)
        Me.LinkLabelCopy.Name = "LinkLabelCopy"
        Me.LinkLabelCopy.Size = New System.Drawing.Size(31, 13)
        Me.LinkLabelCopy.TabIndex = 9
        Me.LinkLabelCopy.TabStop = True
        Me.LinkLabelCopy.Text = "Copy"
        Me.ToolTip1.SetToolTip(Me.LinkLabelCopy, "Copy the rollback data to the clipboard")
        '
        'ButtonClr
        '
        Me.ButtonClr.Location = New System.Drawing.Point(408, 344)
        Me.ButtonClr.Name = "ButtonClr"
        Me.ButtonClr.Size = New System.Drawing.Size(32, 22)
        Me.ButtonClr.TabIndex = 8
        Me.ButtonClr.TabStop = False
        Me.ButtonClr.Text = "Clr"
        Me.ButtonClr.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(301, 323)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Enter Data"
        '
        'ButtonRollback
        '
        Me.ButtonRollback.Enabled = False
        Me.ButtonRollback.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonRollback.Location = New System.Drawing.Point(304, 256)
        Me.ButtonRollback.Name = "ButtonRollback"
        Me.ButtonRollback.Size = New System.Drawing.Size(75, 24)
        Me.ButtonRollback.TabIndex = 5
        Me.ButtonRollback.TabStop = False
        Me.ButtonRollback.Text = "Rollback"
        Me.ButtonRollback.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ListBoxPaperTape
        '
        Me.ListBoxPaperTape.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBoxPaperTape.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBoxPaperTape.ItemHeight = 17
        Me.ListBoxPaperTape.Location = New System.Drawing.Point(304, 46)
        Me.ListBoxPaperTape.Name = "ListBoxPaperTape"
        Me.ListBoxPaperTape.Size = New System.Drawing.Size(136, 206)
        Me.ListBoxPaperTape.TabIndex = 4
        Me.ListBoxPaperTape.TabStop = False
        Me.ListBoxPaperTape.UseTabStops = False
        '
        'TextBoxTotal
        '
        Me.TextBoxTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.TextBoxTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TextBoxTotal.Location = New System.Drawing.Point(304, 16)
        Me.TextBoxTotal.Name = "TextBoxTotal"
        Me.TextBoxTotal.Size = New System.Drawing.Size(136, 26)
        Me.TextBoxTotal.TabIndex = 2
        Me.TextBoxTotal.TabStop = False
        Me.TextBoxTotal.Text = "0"
        '
        'TextBoxAmount
        '
        Me.TextBoxAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxAmount.Location = New System.Drawing.Point(304, 343)
        Me.TextBoxAmount.Name = "TextBoxAmount"
        Me.TextBoxAmount.Size = New System.Drawing.Size(98, 22)
        Me.TextBoxAmount.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Panel1.Location = New System.Drawing.Point(8, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(280, 264)
        Me.Panel1.TabIndex = 0
        '
        'GroupBoxMemory
        '
        Me.GroupBoxMemory.Controls.Add(Me.ButtonMemory3)
        Me.GroupBoxMemory.Controls.Add(Me.ButtonMemory2)
        Me.GroupBoxMemory.Controls.Add(Me.ButtonMemory)
        Me.GroupBoxMemory.Controls.Add(Me.ButtonApply3)
        Me.GroupBoxMemory.Controls.Add(Me.ButtonApply2)
        Me.GroupBoxMemory.Controls.Add(Me.ButtonApply1)
        Me.GroupBoxMemory.Controls.Add(Me.TextBoxMemory3)
        Me.GroupBoxMemory.Controls.Add(Me.TextBoxMemory2)
        Me.GroupBoxMemory.Controls.Add(Me.TextBoxMemory1)
        Me.GroupBoxMemory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBoxMemory.Location = New System.Drawing.Point(8, 286)
        Me.GroupBoxMemory.Name = "GroupBoxMemory"
        Me.GroupBoxMemory.Size = New System.Drawing.Size(280, 108)
        Me.GroupBoxMemory.TabIndex = 3
        Me.GroupBoxMemory.TabStop = False
        Me.GroupBoxMemory.Text = "Memory"
        '
        'ButtonMemory3
        '
        Me.ButtonMemory3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMemory3.Location = New System.Drawing.Point(8, 78)
        Me.ButtonMemory3.Name = "ButtonMemory3"
        Me.ButtonMemory3.Size = New System.Drawing.Size(60, 20)
        Me.ButtonMemory3.TabIndex = 8
        Me.ButtonMemory3.TabStop = False
        Me.ButtonMemory3.Text = "Save"
        '
        'ButtonMemory2
        '
        Me.ButtonMemory2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMemory2.Location = New System.Drawing.Point(8, 50)
        Me.ButtonMemory2.Name = "ButtonMemory2"
        Me.ButtonMemory2.Size = New System.Drawing.Size(60, 20)
        Me.ButtonMemory2.TabIndex = 7
        Me.ButtonMemory2.TabStop = False
        Me.ButtonMemory2.Text = "Save"
        '
        'ButtonMemory
        '
        Me.ButtonMemory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonMemory.Location = New System.Drawing.Point(8, 21)
        Me.ButtonMemory.Name = "ButtonMemory"
        Me.ButtonMemory.Size = New System.Drawing.Size(60, 20)
        Me.ButtonMemory.TabIndex = 6
        Me.ButtonMemory.TabStop = False
        Me.ButtonMemory.Text = "Save"
        '
        'ButtonApply3
        '
        Me.ButtonApply3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonApply3.Location = New System.Drawing.Point(210, 78)
        Me.ButtonApply3.Name = "ButtonApply3"
        Me.ButtonApply3.Size = New System.Drawing.Size(60, 20)
        Me.ButtonApply3.TabIndex = 5
        Me.ButtonApply3.TabStop = False
        Me.ButtonApply3.Text = "Apply"
        '
        'ButtonApply2
        '
        Me.ButtonApply2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonApply2.Location = New System.Drawing.Point(210, 50)
        Me.ButtonApply2.Name = "ButtonApply2"
        Me.ButtonApply2.Size = New System.Drawing.Size(60, 20)
        Me.ButtonApply2.TabIndex = 4
        Me.ButtonApply2.TabStop = False
        Me.ButtonApply2.Text = "Apply"
        '
        'ButtonApply1
        '
        Me.ButtonApply1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonApply1.Location = New System.Drawing.Point(210, 21)
        Me.ButtonApply1.Name = "ButtonApply1"
        Me.ButtonApply1.Size = New System.Drawing.Size(60, 20)
        Me.ButtonApply1.TabIndex = 3
        Me.ButtonApply1.TabStop = False
        Me.ButtonApply1.Text = "Apply"
        '
        'TextBoxMemory3
        '
        Me.TextBoxMemory3.Enabled = False
        Me.TextBoxMemory3.Location = New System.Drawing.Point(74, 78)
        Me.TextBoxMemory3.Name = "TextBoxMemory3"
        Me.TextBoxMemory3.ReadOnly = True
        Me.TextBoxMemory3.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxMemory3.TabIndex = 2
        Me.TextBoxMemory3.TabStop = False
        '
        'TextBoxMemory2
        '
        Me.TextBoxMemory2.Enabled = False
        Me.TextBoxMemory2.Location = New System.Drawing.Point(74, 50)
        Me.TextBoxMemory2.Name = "TextBoxMemory2"
        Me.TextBoxMemory2.ReadOnly = True
        Me.TextBoxMemory2.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxMemory2.TabIndex = 1
        Me.TextBoxMemory2.TabStop = False
        '
        'TextBoxMemory1
        '
        Me.TextBoxMemory1.Enabled = False
        Me.TextBoxMemory1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBoxMemory1.Location = New System.Drawing.Point(74, 21)
        Me.TextBoxMemory1.Name = "TextBoxMemory1"
        Me.TextBoxMemory1.ReadOnly = True
        Me.TextBoxMemory1.Size = New System.Drawing.Size(124, 20)
        Me.TextBoxMemory1.TabIndex = 0
        Me.TextBoxMemory1.TabStop = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.ComboBoxDue)
        Me.TabPage2.Controls.Add(Me.ComboBoxYearDays1)
        Me.TabPage2.Controls.Add(Me.ComboBoxCompounding1)
        Me.TabPage2.Controls.Add(Me.LinkLabel2)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.TextBoxResult)
        Me.TabPage2.Controls.Add(Me.ButtonClear)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.ImageIndex = 0
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(448, 408)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Finance"
        '
        'ComboBoxDue
        '
        Me.ComboBoxDue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDue.FormattingEnabled = True
        Me.ComboBoxDue.Location = New System.Drawing.Point(201, 68)
        Me.ComboBoxDue.Name = "ComboBoxDue"
        Me.ComboBoxDue.Size = New System.Drawing.Size(176, 24)
        Me.ComboBoxDue.TabIndex = 32
        '
        'ComboBoxYearDays1
        '
        Me.ComboBoxYearDays1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxYearDays1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxYearDays1.FormattingEnabled = True
        Me.ComboBoxYearDays1.Location = New System.Drawing.Point(193, 26)
        Me.ComboBoxYearDays1.Name = "ComboBoxYearDays1"
        Me.ComboBoxYearDays1.Size = New System.Drawing.Size(176, 24)
        Me.ComboBoxYearDays1.TabIndex = 31
        '
        'ComboBoxCompounding1
        '
        Me.ComboBoxCompounding1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompounding1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCompounding1.FormattingEnabled = True
        Me.ComboBoxCompounding1.Location = New System.Drawing.Point(3, 26)
        Me.ComboBoxCompounding1.Name = "ComboBoxCompounding1"
        Me.ComboBoxCompounding1.Size = New System.Drawing.Size(176, 24)
        Me.ComboBoxCompounding1.TabIndex = 30
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Location = New System.Drawing.Point(368, 328)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(56, 16)
        Me.LinkLabel2.TabIndex = 7
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Help"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(48, 360)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Result"
        '
        'TextBoxResult
        '
        Me.TextBoxResult.Location = New System.Drawing.Point(48, 376)
        Me.TextBoxResult.Name = "TextBoxResult"
        Me.TextBoxResult.ReadOnly = True
        Me.TextBoxResult.Size = New System.Drawing.Size(352, 20)
        Me.TextBoxResult.TabIndex = 5
        '
        'ButtonClear
        '
        Me.ButtonClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonClear.Location = New System.Drawing.Point(48, 328)
        Me.ButtonClear.Name = "ButtonClear"
        Me.ButtonClear.Size = New System.Drawing.Size(64, 20)
        Me.ButtonClear.TabIndex = 4
        Me.ButtonClear.TabStop = False
        Me.ButtonClear.Text = "Clear"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ButtonDayCalculator)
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
        Me.Panel2.Location = New System.Drawing.Point(48, 152)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(352, 168)
        Me.Panel2.TabIndex = 0
        '
        'ButtonDayCalculator
        '
        Me.ButtonDayCalculator.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ButtonDayCalculator.ImageIndex = 0
        Me.ButtonDayCalculator.ImageList = Me.ImageList1
        Me.ButtonDayCalculator.Location = New System.Drawing.Point(8, 100)
        Me.ButtonDayCalculator.Name = "ButtonDayCalculator"
        Me.ButtonDayCalculator.Size = New System.Drawing.Size(24, 24)
        Me.ButtonDayCalculator.TabIndex = 16
        Me.ButtonDayCalculator.TabStop = False
        Me.ToolTip1.SetToolTip(Me.ButtonDayCalculator, "Calculates actual number of days between two dates.")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "dot.png")
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(248, 40)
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
        Me.Button4.Location = New System.Drawing.Point(248, 136)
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
        Me.Button3.Location = New System.Drawing.Point(248, 104)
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
        Me.Button2.Location = New System.Drawing.Point(248, 72)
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
        Me.Button0.Location = New System.Drawing.Point(248, 8)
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
        Me.Field4.Size = New System.Drawing.Size(96, 20)
        Me.Field4.TabIndex = 4
        '
        'Field3
        '
        Me.Field3.Location = New System.Drawing.Point(144, 104)
        Me.Field3.Name = "Field3"
        Me.Field3.Size = New System.Drawing.Size(96, 20)
        Me.Field3.TabIndex = 3
        '
        'Field2
        '
        Me.Field2.Location = New System.Drawing.Point(144, 72)
        Me.Field2.Name = "Field2"
        Me.Field2.Size = New System.Drawing.Size(96, 20)
        Me.Field2.TabIndex = 2
        '
        'Field1
        '
        Me.Field1.Location = New System.Drawing.Point(144, 40)
        Me.Field1.Name = "Field1"
        Me.Field1.Size = New System.Drawing.Size(96, 20)
        Me.Field1.TabIndex = 1
        '
        'Field0
        '
        Me.Field0.Location = New System.Drawing.Point(144, 8)
        Me.Field0.Name = "Field0"
        Me.Field0.Size = New System.Drawing.Size(96, 20)
        Me.Field0.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.ComboBoxYearDays)
        Me.TabPage3.Controls.Add(Me.ComboBoxCompounding)
        Me.TabPage3.Controls.Add(Me.LinkLabel1)
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label8)
        Me.TabPage3.Controls.Add(Me.Label3)
        Me.TabPage3.Controls.Add(Me.Label2)
        Me.TabPage3.Controls.Add(Me.Label1)
        Me.TabPage3.Controls.Add(Me.ButtonClear2)
        Me.TabPage3.Controls.Add(Me.TextBoxData2)
        Me.TabPage3.Controls.Add(Me.TextBoxData1)
        Me.TabPage3.Controls.Add(Me.PanelData)
        Me.TabPage3.Controls.Add(Me.ButtonTotal)
        Me.TabPage3.Controls.Add(Me.ButtonFV)
        Me.TabPage3.Controls.Add(Me.TextBoxInterest)
        Me.TabPage3.Controls.Add(Me.ButtonPV)
        Me.TabPage3.Controls.Add(Me.TextBoxResult2)
        Me.TabPage3.Controls.Add(Me.ButtonIRR)
        Me.TabPage3.Controls.Add(Me.LabelPeriod)
        Me.TabPage3.Controls.Add(Me.ButtonInsertRow)
        Me.TabPage3.Controls.Add(Me.ButtonDeleteRow)
        Me.TabPage3.ImageIndex = 0
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(448, 408)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Finance +"
        '
        'ComboBoxYearDays
        '
        Me.ComboBoxYearDays.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxYearDays.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxYearDays.FormattingEnabled = True
        Me.ComboBoxYearDays.Location = New System.Drawing.Point(204, 42)
        Me.ComboBoxYearDays.Name = "ComboBoxYearDays"
        Me.ComboBoxYearDays.Size = New System.Drawing.Size(176, 24)
        Me.ComboBoxYearDays.TabIndex = 29
        '
        'ComboBoxCompounding
        '
        Me.ComboBoxCompounding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxCompounding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCompounding.FormattingEnabled = True
        Me.ComboBoxCompounding.Location = New System.Drawing.Point(11, 42)
        Me.ComboBoxCompounding.Name = "ComboBoxCompounding"
        Me.ComboBoxCompounding.Size = New System.Drawing.Size(176, 24)
        Me.ComboBoxCompounding.TabIndex = 28
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.LinkLabel1.Location = New System.Drawing.Point(64, 303)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(31, 13)
        Me.LinkLabel1.TabIndex = 27
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Copy"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(312, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 27)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Annual Interest Rate " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(Format 0.00)"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 8)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(288, 16)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Irregular cash flow analysis"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(160, 368)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 16)
        Me.Label3.TabIndex = 24
        Me.Label3.Text = "Result"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(240, 120)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 28)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "No of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "periods"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(160, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 30)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Periodic amounts"
        '
        'ButtonClear2
        '
        Me.ButtonClear2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonClear2.Location = New System.Drawing.Point(64, 336)
        Me.ButtonClear2.Name = "ButtonClear2"
        Me.ButtonClear2.Size = New System.Drawing.Size(80, 20)
        Me.ButtonClear2.TabIndex = 21
        Me.ButtonClear2.TabStop = False
        Me.ButtonClear2.Text = "Clear"
        '
        'TextBoxData2
        '
        Me.TextBoxData2.Location = New System.Drawing.Point(104, 88)
        Me.TextBoxData2.Name = "TextBoxData2"
        Me.TextBoxData2.Size = New System.Drawing.Size(40, 20)
        Me.TextBoxData2.TabIndex = 20
        '
        'TextBoxData1
        '
        Me.TextBoxData1.Location = New System.Drawing.Point(11, 88)
        Me.TextBoxData1.Name = "TextBoxData1"
        Me.TextBoxData1.Size = New System.Drawing.Size(80, 20)
        Me.TextBoxData1.TabIndex = 19
        '
        'PanelData
        '
        Me.PanelData.Controls.Add(Me.VScrollBar1)
        Me.PanelData.Location = New System.Drawing.Point(160, 152)
        Me.PanelData.Name = "PanelData"
        Me.PanelData.Size = New System.Drawing.Size(152, 208)
        Me.PanelData.TabIndex = 18
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Location = New System.Drawing.Point(120, 0)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(20, 208)
        Me.VScrollBar1.TabIndex = 22
        '
        'ButtonTotal
        '
        Me.ButtonTotal.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonTotal.Location = New System.Drawing.Point(312, 296)
        Me.ButtonTotal.Name = "ButtonTotal"
        Me.ButtonTotal.Size = New System.Drawing.Size(88, 20)
        Me.ButtonTotal.TabIndex = 16
        Me.ButtonTotal.TabStop = False
        Me.ButtonTotal.Text = "Calc total"
        '
        'ButtonFV
        '
        Me.ButtonFV.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonFV.Location = New System.Drawing.Point(312, 256)
        Me.ButtonFV.Name = "ButtonFV"
        Me.ButtonFV.Size = New System.Drawing.Size(88, 20)
        Me.ButtonFV.TabIndex = 15
        Me.ButtonFV.TabStop = False
        Me.ButtonFV.Text = "Calc FV"
        '
        'TextBoxInterest
        '
        Me.TextBoxInterest.Location = New System.Drawing.Point(312, 208)
        Me.TextBoxInterest.Name = "TextBoxInterest"
        Me.TextBoxInterest.Size = New System.Drawing.Size(88, 20)
        Me.TextBoxInterest.TabIndex = 14
        Me.TextBoxInterest.TabStop = False
        '
        'ButtonPV
        '
        Me.ButtonPV.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonPV.Location = New System.Drawing.Point(312, 232)
        Me.ButtonPV.Name = "ButtonPV"
        Me.ButtonPV.Size = New System.Drawing.Size(88, 20)
        Me.ButtonPV.TabIndex = 13
        Me.ButtonPV.TabStop = False
        Me.ButtonPV.Text = "Calc PV"
        '
        'TextBoxResult2
        '
        Me.TextBoxResult2.Location = New System.Drawing.Point(160, 384)
        Me.TextBoxResult2.Name = "TextBoxResult2"
        Me.TextBoxResult2.ReadOnly = True
        Me.TextBoxResult2.Size = New System.Drawing.Size(240, 20)
        Me.TextBoxResult2.TabIndex = 12
        '
        'ButtonIRR
        '
        Me.ButtonIRR.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonIRR.Location = New System.Drawing.Point(312, 152)
        Me.ButtonIRR.Name = "ButtonIRR"
        Me.ButtonIRR.Size = New System.Drawing.Size(88, 20)
        Me.ButtonIRR.TabIndex = 11
        Me.ButtonIRR.TabStop = False
        Me.ButtonIRR.Text = "Calc IRR"
        '
        'LabelPeriod
        '
        Me.LabelPeriod.Location = New System.Drawing.Point(64, 232)
        Me.LabelPeriod.Name = "LabelPeriod"
        Me.LabelPeriod.Size = New System.Drawing.Size(80, 16)
        Me.LabelPeriod.TabIndex = 6
        Me.LabelPeriod.Text = "Period"
        '
        'ButtonInsertRow
        '
        Me.ButtonInsertRow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonInsertRow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonInsertRow.ImageList = Me.ImageList1
        Me.ButtonInsertRow.Location = New System.Drawing.Point(64, 152)
        Me.ButtonInsertRow.Name = "ButtonInsertRow"
        Me.ButtonInsertRow.Size = New System.Drawing.Size(80, 20)
        Me.ButtonInsertRow.TabIndex = 4
        Me.ButtonInsertRow.TabStop = False
        Me.ButtonInsertRow.Text = "Insert row"
        '
        'ButtonDeleteRow
        '
        Me.ButtonDeleteRow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDeleteRow.Location = New System.Drawing.Point(64, 184)
        Me.ButtonDeleteRow.Name = "ButtonDeleteRow"
        Me.ButtonDeleteRow.Size = New System.Drawing.Size(80, 20)
        Me.ButtonDeleteRow.TabIndex = 3
        Me.ButtonDeleteRow.TabStop = False
        Me.ButtonDeleteRow.Text = "Delete row"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Controls.Add(Me.ButtonSinCosTan)
        Me.TabPage4.Controls.Add(Me.ButtonTriangleCalc)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.TrigTextBox4)
        Me.TabPage4.Controls.Add(Me.TrigTextBox3)
        Me.TabPage4.Controls.Add(Me.Button5)
        Me.TabPage4.Controls.Add(Me.GroupBox6)
        Me.TabPage4.Controls.Add(Me.PictureBox1)
        Me.TabPage4.ImageIndex = 0
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(448, 408)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Geom"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.TrigListBox1)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.TrigListBox2)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Controls.Add(Me.TrigTextBox1)
        Me.Panel4.Controls.Add(Me.TrigTextBox2)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Location = New System.Drawing.Point(32, 223)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(256, 153)
        Me.Panel4.TabIndex = 43
        '
        'TrigListBox1
        '
        Me.TrigListBox1.Location = New System.Drawing.Point(10, 42)
        Me.TrigListBox1.Name = "TrigListBox1"
        Me.TrigListBox1.Size = New System.Drawing.Size(112, 56)
        Me.TrigListBox1.TabIndex = 3
        Me.TrigListBox1.TabStop = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(7, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(150, 30)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Specify two elements, then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "press 'Solve' button"
        '
        'TrigListBox2
        '
        Me.TrigListBox2.Location = New System.Drawing.Point(134, 42)
        Me.TrigListBox2.Name = "TrigListBox2"
        Me.TrigListBox2.Size = New System.Drawing.Size(104, 56)
        Me.TrigListBox2.TabIndex = 4
        Me.TrigListBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(134, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Value:"
        '
        'TrigTextBox1
        '
        Me.TrigTextBox1.Location = New System.Drawing.Point(10, 120)
        Me.TrigTextBox1.Name = "TrigTextBox1"
        Me.TrigTextBox1.Size = New System.Drawing.Size(112, 20)
        Me.TrigTextBox1.TabIndex = 5
        '
        'TrigTextBox2
        '
        Me.TrigTextBox2.Location = New System.Drawing.Point(134, 120)
        Me.TrigTextBox2.Name = "TrigTextBox2"
        Me.TrigTextBox2.Size = New System.Drawing.Size(104, 20)
        Me.TrigTextBox2.TabIndex = 6
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(10, 104)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 16)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Value:"
        '
        'ButtonSinCosTan
        '
        Me.ButtonSinCosTan.Location = New System.Drawing.Point(179, 382)
        Me.ButtonSinCosTan.Name = "ButtonSinCosTan"
        Me.ButtonSinCosTan.Size = New System.Drawing.Size(101, 22)
        Me.ButtonSinCosTan.TabIndex = 18
        Me.ButtonSinCosTan.Text = "sin, cos, tan"
        Me.ButtonSinCosTan.UseVisualStyleBackColor = True
        '
        'ButtonTriangleCalc
        '
        Me.ButtonTriangleCalc.Location = New System.Drawing.Point(32, 382)
        Me.ButtonTriangleCalc.Name = "ButtonTriangleCalc"
        Me.ButtonTriangleCalc.Size = New System.Drawing.Size(138, 22)
        Me.ButtonTriangleCalc.TabIndex = 17
        Me.ButtonTriangleCalc.Text = "Other triangle calcs..."
        Me.ButtonTriangleCalc.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(309, 368)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Result"
        '
        'TrigTextBox4
        '
        Me.TrigTextBox4.Location = New System.Drawing.Point(32, 362)
        Me.TrigTextBox4.Multiline = True
        Me.TrigTextBox4.Name = "TrigTextBox4"
        Me.TrigTextBox4.ReadOnly = True
        Me.TrigTextBox4.Size = New System.Drawing.Size(80, 48)
        Me.TrigTextBox4.TabIndex = 15
        Me.TrigTextBox4.TabStop = False
        Me.TrigTextBox4.Visible = False
        '
        'TrigTextBox3
        '
        Me.TrigTextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrigTextBox3.Location = New System.Drawing.Point(312, 384)
        Me.TrigTextBox3.Name = "TrigTextBox3"
        Me.TrigTextBox3.ReadOnly = True
        Me.TrigTextBox3.Size = New System.Drawing.Size(120, 20)
        Me.TrigTextBox3.TabIndex = 14
        Me.TrigTextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button5.Location = New System.Drawing.Point(32, 419)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(88, 20)
        Me.Button5.TabIndex = 13
        Me.Button5.Text = "Close"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TrigButton6)
        Me.GroupBox6.Controls.Add(Me.TrigButton5)
        Me.GroupBox6.Controls.Add(Me.TrigButton4)
        Me.GroupBox6.Controls.Add(Me.TrigButton3)
        Me.GroupBox6.Location = New System.Drawing.Point(312, 228)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(120, 132)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Solve"
        '
        'TrigButton6
        '
        Me.TrigButton6.Enabled = False
        Me.TrigButton6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TrigButton6.Location = New System.Drawing.Point(6, 102)
        Me.TrigButton6.Name = "TrigButton6"
        Me.TrigButton6.Size = New System.Drawing.Size(104, 26)
        Me.TrigButton6.TabIndex = 9
        Me.TrigButton6.TabStop = False
        Me.TrigButton6.Text = "Opposite side"
        '
        'TrigButton5
        '
        Me.TrigButton5.Enabled = False
        Me.TrigButton5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TrigButton5.Location = New System.Drawing.Point(6, 74)
        Me.TrigButton5.Name = "TrigButton5"
        Me.TrigButton5.Size = New System.Drawing.Size(104, 26)
        Me.TrigButton5.TabIndex = 8
        Me.TrigButton5.TabStop = False
        Me.TrigButton5.Text = "Adjacent side"
        '
        'TrigButton4
        '
        Me.TrigButton4.Enabled = False
        Me.TrigButton4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TrigButton4.Location = New System.Drawing.Point(6, 46)
        Me.TrigButton4.Name = "TrigButton4"
        Me.TrigButton4.Size = New System.Drawing.Size(104, 26)
        Me.TrigButton4.TabIndex = 7
        Me.TrigButton4.TabStop = False
        Me.TrigButton4.Text = "Hypotenuse"
        '
        'TrigButton3
        '
        Me.TrigButton3.Enabled = False
        Me.TrigButton3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TrigButton3.Location = New System.Drawing.Point(6, 18)
        Me.TrigButton3.Name = "TrigButton3"
        Me.TrigButton3.Size = New System.Drawing.Size(104, 26)
        Me.TrigButton3.TabIndex = 6
        Me.TrigButton3.TabStop = False
        Me.TrigButton3.Text = "Angle"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(74, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.Panel3)
        Me.TabPage5.Controls.Add(Me.PictureBoxArc)
        Me.TabPage5.Controls.Add(Me.Label13)
        Me.TabPage5.Controls.Add(Me.Label12)
        Me.TabPage5.Controls.Add(Me.Label11)
        Me.TabPage5.Controls.Add(Me.TextBoxUtility)
        Me.TabPage5.Controls.Add(Me.ComboBox2)
        Me.TabPage5.Controls.Add(Me.ComboBox1)
        Me.TabPage5.Controls.Add(Me.Button6)
        Me.TabPage5.Controls.Add(Me.PictureBox2)
        Me.TabPage5.ImageIndex = 0
        Me.TabPage5.Location = New System.Drawing.Point(4, 28)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(448, 408)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Geom +"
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
        Me.Panel3.Location = New System.Drawing.Point(219, 213)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(196, 189)
        Me.Panel3.TabIndex = 43
        '
        'TextBoxWidth
        '
        Me.TextBoxWidth.Location = New System.Drawing.Point(86, 91)
        Me.TextBoxWidth.Name = "TextBoxWidth"
        Me.TextBoxWidth.ReadOnly = True
        Me.TextBoxWidth.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxWidth.TabIndex = 23
        '
        'TextBoxRadius
        '
        Me.TextBoxRadius.Location = New System.Drawing.Point(86, 3)
        Me.TextBoxRadius.Name = "TextBoxRadius"
        Me.TextBoxRadius.ReadOnly = True
        Me.TextBoxRadius.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxRadius.TabIndex = 19
        '
        'TextBoxCircumference
        '
        Me.TextBoxCircumference.Location = New System.Drawing.Point(86, 25)
        Me.TextBoxCircumference.Name = "TextBoxCircumference"
        Me.TextBoxCircumference.ReadOnly = True
        Me.TextBoxCircumference.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxCircumference.TabIndex = 20
        '
        'TextBoxArea
        '
        Me.TextBoxArea.Location = New System.Drawing.Point(86, 47)
        Me.TextBoxArea.Name = "TextBoxArea"
        Me.TextBoxArea.ReadOnly = True
        Me.TextBoxArea.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxArea.TabIndex = 21
        '
        'TextBoxAngle
        '
        Me.TextBoxAngle.Location = New System.Drawing.Point(86, 69)
        Me.TextBoxAngle.Name = "TextBoxAngle"
        Me.TextBoxAngle.ReadOnly = True
        Me.TextBoxAngle.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxAngle.TabIndex = 22
        '
        'TextBoxHeight
        '
        Me.TextBoxHeight.Location = New System.Drawing.Point(86, 113)
        Me.TextBoxHeight.Name = "TextBoxHeight"
        Me.TextBoxHeight.ReadOnly = True
        Me.TextBoxHeight.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxHeight.TabIndex = 24
        '
        'LabelRadius
        '
        Me.LabelRadius.AutoSize = True
        Me.LabelRadius.Location = New System.Drawing.Point(5, 6)
        Me.LabelRadius.Name = "LabelRadius"
        Me.LabelRadius.Size = New System.Drawing.Size(43, 13)
        Me.LabelRadius.TabIndex = 25
        Me.LabelRadius.Text = " Radius"
        Me.LabelRadius.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelCircumference
        '
        Me.LabelCircumference.AutoSize = True
        Me.LabelCircumference.Location = New System.Drawing.Point(5, 28)
        Me.LabelCircumference.Name = "LabelCircumference"
        Me.LabelCircumference.Size = New System.Drawing.Size(75, 13)
        Me.LabelCircumference.TabIndex = 26
        Me.LabelCircumference.Text = "Circumference"
        Me.LabelCircumference.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelArea
        '
        Me.LabelArea.AutoSize = True
        Me.LabelArea.Location = New System.Drawing.Point(5, 50)
        Me.LabelArea.Name = "LabelArea"
        Me.LabelArea.Size = New System.Drawing.Size(47, 13)
        Me.LabelArea.TabIndex = 27
        Me.LabelArea.Text = "Arc area"
        Me.LabelArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelApothem
        '
        Me.LabelApothem.AutoSize = True
        Me.LabelApothem.Location = New System.Drawing.Point(5, 138)
        Me.LabelApothem.Name = "LabelApothem"
        Me.LabelApothem.Size = New System.Drawing.Size(49, 13)
        Me.LabelApothem.TabIndex = 34
        Me.LabelApothem.Text = "Apothem"
        Me.LabelApothem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelAngle
        '
        Me.LabelAngle.AutoSize = True
        Me.LabelAngle.Location = New System.Drawing.Point(5, 72)
        Me.LabelAngle.Name = "LabelAngle"
        Me.LabelAngle.Size = New System.Drawing.Size(69, 13)
        Me.LabelAngle.TabIndex = 28
        Me.LabelAngle.Text = "Central angle"
        Me.LabelAngle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxApothem
        '
        Me.TextBoxApothem.Location = New System.Drawing.Point(86, 135)
        Me.TextBoxApothem.Name = "TextBoxApothem"
        Me.TextBoxApothem.ReadOnly = True
        Me.TextBoxApothem.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxApothem.TabIndex = 33
        '
        'LabelWidth
        '
        Me.LabelWidth.AutoSize = True
        Me.LabelWidth.Location = New System.Drawing.Point(5, 94)
        Me.LabelWidth.Name = "LabelWidth"
        Me.LabelWidth.Size = New System.Drawing.Size(71, 13)
        Me.LabelWidth.TabIndex = 29
        Me.LabelWidth.Text = "Width (chord)"
        Me.LabelWidth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelArc
        '
        Me.LabelArc.AutoSize = True
        Me.LabelArc.Location = New System.Drawing.Point(5, 162)
        Me.LabelArc.Name = "LabelArc"
        Me.LabelArc.Size = New System.Drawing.Size(55, 13)
        Me.LabelArc.TabIndex = 32
        Me.LabelArc.Text = "Arc length"
        Me.LabelArc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelHeight
        '
        Me.LabelHeight.AutoSize = True
        Me.LabelHeight.Location = New System.Drawing.Point(5, 116)
        Me.LabelHeight.Name = "LabelHeight"
        Me.LabelHeight.Size = New System.Drawing.Size(55, 13)
        Me.LabelHeight.TabIndex = 30
        Me.LabelHeight.Text = "Arc height"
        Me.LabelHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxArc
        '
        Me.TextBoxArc.Location = New System.Drawing.Point(86, 159)
        Me.TextBoxArc.Name = "TextBoxArc"
        Me.TextBoxArc.ReadOnly = True
        Me.TextBoxArc.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxArc.TabIndex = 31
        '
        'PictureBoxArc
        '
        Me.PictureBoxArc.Location = New System.Drawing.Point(309, 77)
        Me.PictureBoxArc.Name = "PictureBoxArc"
        Me.PictureBoxArc.Size = New System.Drawing.Size(126, 126)
        Me.PictureBoxArc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxArc.TabIndex = 42
        Me.PictureBoxArc.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(161, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(10, 233)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 30)
        Me.Label13.TabIndex = 41
        Me.Label13.Text = "Specify two elements, then" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "press 'Calculate' button"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 316)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 40
        Me.Label12.Text = "Second element"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 272)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 13)
        Me.Label11.TabIndex = 39
        Me.Label11.Text = "First element"
        '
        'TextBoxUtility
        '
        Me.TextBoxUtility.Location = New System.Drawing.Point(333, 31)
        Me.TextBoxUtility.Name = "TextBoxUtility"
        Me.TextBoxUtility.Size = New System.Drawing.Size(98, 20)
        Me.TextBoxUtility.TabIndex = 0
        Me.TextBoxUtility.Text = "Utility for custom NumberTextbox"
        Me.TextBoxUtility.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(13, 332)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(134, 24)
        Me.ComboBox2.TabIndex = 37
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(13, 288)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(134, 24)
        Me.ComboBox1.TabIndex = 36
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(13, 369)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(134, 33)
        Me.Button6.TabIndex = 35
        Me.Button6.Text = "Calculate"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(3, 3)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(300, 200)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me.ButtonGeom)
        Me.TabPage6.Controls.Add(Me.ButtonConversions)
        Me.TabPage6.Controls.Add(Me.ButtonNrDays)
        Me.TabPage6.ImageIndex = 0
        Me.TabPage6.Location = New System.Drawing.Point(4, 28)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(448, 408)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "Options"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'ButtonGeom
        '
        Me.ButtonGeom.Location = New System.Drawing.Point(30, 117)
        Me.ButtonGeom.Name = "ButtonGeom"
        Me.ButtonGeom.Size = New System.Drawing.Size(129, 39)
        Me.ButtonGeom.TabIndex = 2
        Me.ButtonGeom.Text = "Sim, Cos, Tan, etc."
        Me.ButtonGeom.UseVisualStyleBackColor = True
        '
        'ButtonConversions
        '
        Me.ButtonConversions.Location = New System.Drawing.Point(30, 72)
        Me.ButtonConversions.Name = "ButtonConversions"
        Me.ButtonConversions.Size = New System.Drawing.Size(129, 39)
        Me.ButtonConversions.TabIndex = 1
        Me.ButtonConversions.Text = "Miscellaneous conversions"
        Me.ButtonConversions.UseVisualStyleBackColor = True
        '
        'ButtonNrDays
        '
        Me.ButtonNrDays.Location = New System.Drawing.Point(30, 27)
        Me.ButtonNrDays.Name = "ButtonNrDays"
        Me.ButtonNrDays.Size = New System.Drawing.Size(129, 39)
        Me.ButtonNrDays.TabIndex = 0
        Me.ButtonNrDays.Text = "Calculate number of days"
        Me.ButtonNrDays.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Controls.Add(Me.ButtonRegister)
        Me.TabPage7.Controls.Add(Me.ButtonAbout)
        Me.TabPage7.Controls.Add(Me.ButtonUpgradeInfo)
        Me.TabPage7.Controls.Add(Me.ButtonFAQ)
        Me.TabPage7.Controls.Add(Me.ButtonHelp)
        Me.TabPage7.ImageIndex = 0
        Me.TabPage7.Location = New System.Drawing.Point(4, 28)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(448, 408)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "Help"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'ButtonRegister
        '
        Me.ButtonRegister.Location = New System.Drawing.Point(30, 207)
        Me.ButtonRegister.Name = "ButtonRegister"
        Me.ButtonRegister.Size = New System.Drawing.Size(129, 39)
        Me.ButtonRegister.TabIndex = 7
        Me.ButtonRegister.Text = "Register"
        Me.ButtonRegister.UseVisualStyleBackColor = True
        '
        'ButtonAbout
        '
        Me.ButtonAbout.Location = New System.Drawing.Point(30, 162)
        Me.ButtonAbout.Name = "ButtonAbout"
        Me.ButtonAbout.Size = New System.Drawing.Size(129, 39)
        Me.ButtonAbout.TabIndex = 6
        Me.ButtonAbout.Text = "About"
        Me.ButtonAbout.UseVisualStyleBackColor = True
        '
        'ButtonUpgradeInfo
        '
        Me.ButtonUpgradeInfo.Location = New System.Drawing.Point(30, 117)
        Me.ButtonUpgradeInfo.Name = "ButtonUpgradeInfo"
        Me.ButtonUpgradeInfo.Size = New System.Drawing.Size(129, 39)
        Me.ButtonUpgradeInfo.TabIndex = 5
        Me.ButtonUpgradeInfo.Text = "Upgrade information"
        Me.ButtonUpgradeInfo.UseVisualStyleBackColor = True
        '
        'ButtonFAQ
        '
        Me.ButtonFAQ.Location = New System.Drawing.Point(30, 72)
        Me.ButtonFAQ.Name = "ButtonFAQ"
        Me.ButtonFAQ.Size = New System.Drawing.Size(129, 39)
        Me.ButtonFAQ.TabIndex = 4
        Me.ButtonFAQ.Text = "FAQ"
        Me.ButtonFAQ.UseVisualStyleBackColor = True
        '
        'ButtonHelp
        '
        Me.ButtonHelp.Location = New System.Drawing.Point(30, 27)
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(129, 39)
        Me.ButtonHelp.TabIndex = 3
        Me.ButtonHelp.Text = "Help"
        Me.ButtonHelp.UseVisualStyleBackColor = True
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "button0.png")
        Me.ImageList2.Images.SetKeyName(1, "button1.png")
        Me.ImageList2.Images.SetKeyName(2, "button2.png")
        Me.ImageList2.Images.SetKeyName(3, "button3.png")
        Me.ImageList2.Images.SetKeyName(4, "button4.png")
        Me.ImageList2.Images.SetKeyName(5, "button5.png")
        Me.ImageList2.Images.SetKeyName(6, "button6.png")
        Me.ImageList2.Images.SetKeyName(7, "button7.png")
        Me.ImageList2.Images.SetKeyName(8, "button8.png")
        Me.ImageList2.Images.SetKeyName(9, "button9.png")
        Me.ImageList2.Images.SetKeyName(10, "button10.png")
        Me.ImageList2.Images.SetKeyName(11, "button11.png")
        Me.ImageList2.Images.SetKeyName(12, "button12.png")
        Me.ImageList2.Images.SetKeyName(13, "button13.png")
        Me.ImageList2.Images.SetKeyName(14, "button14.png")
        Me.ImageList2.Images.SetKeyName(15, "button15.png")
        Me.ImageList2.Images.SetKeyName(16, "button16.png")
        Me.ImageList2.Images.SetKeyName(17, "button17.png")
        Me.ImageList2.Images.SetKeyName(18, "button18.png")
        Me.ImageList2.Images.SetKeyName(19, "button19.png")
        Me.ImageList2.Images.SetKeyName(20, "button20.png")
        Me.ImageList2.Images.SetKeyName(21, "button21.png")
        Me.ImageList2.Images.SetKeyName(22, "button22.png")
        Me.ImageList2.Images.SetKeyName(23, "button23.png")
        Me.ImageList2.Images.SetKeyName(24, "button24.png")
        Me.ImageList2.Images.SetKeyName(25, "button25.png")
        Me.ImageList2.Images.SetKeyName(26, "button26.png")
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(169, 158)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem2.Text = "Round 0 decimals"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem3.Text = "Round 1 decimal"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem4.Text = "Round 2 decimals"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem5.Text = "Round 3 decimals"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem6.Text = "Round 4 decimals"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem7.Text = "Round 5 decimals"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(168, 22)
        Me.ToolStripMenuItem8.Text = "Round 6 decimals"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Power3ToolStripMenuItem, Me.Power4ToolStripMenuItem, Me.Power5ToolStripMenuItem, Me.Power6ToolStripMenuItem, Me.Power7ToolStripMenuItem, Me.Power8ToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(117, 136)
        '
        'Power3ToolStripMenuItem
        '
        Me.Power3ToolStripMenuItem.Name = "Power3ToolStripMenuItem"
        Me.Power3ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.Power3ToolStripMenuItem.Text = "Power 3"
        '
        'Power4ToolStripMenuItem
        '
        Me.Power4ToolStripMenuItem.Name = "Power4ToolStripMenuItem"
        Me.Power4ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.Power4ToolStripMenuItem.Text = "Power 4"
        '
        'Power5ToolStripMenuItem
        '
        Me.Power5ToolStripMenuItem.Name = "Power5ToolStripMenuItem"
        Me.Power5ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.Power5ToolStripMenuItem.Text = "Power 5"
        '
        'Power6ToolStripMenuItem
        '
        Me.Power6ToolStripMenuItem.Name = "Power6ToolStripMenuItem"
        Me.Power6ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.Power6ToolStripMenuItem.Text = "Power 6"
        '
        'Power7ToolStripMenuItem
        '
        Me.Power7ToolStripMenuItem.Name = "Power7ToolStripMenuItem"
        Me.Power7ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.Power7ToolStripMenuItem.Text = "Power 7"
        '
        'Power8ToolStripMenuItem
        '
        Me.Power8ToolStripMenuItem.Name = "Power8ToolStripMenuItem"
        Me.Power8ToolStripMenuItem.Size = New System.Drawing.Size(116, 22)
        Me.Power8ToolStripMenuItem.Text = "Power 8"
        '
        'ContextMenuStrip3
        '
        Me.ContextMenuStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SinToolStripMenuItem, Me.CosToolStripMenuItem, Me.TanToolStripMenuItem, Me.LogToolStripMenuItem, Me.PiToolStripMenuItem})
        Me.ContextMenuStrip3.Name = "ContextMenuStrip3"
        Me.ContextMenuStrip3.Size = New System.Drawing.Size(141, 114)
        '
        'SinToolStripMenuItem
        '
        Me.SinToolStripMenuItem.Name = "SinToolStripMenuItem"
        Me.SinToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.SinToolStripMenuItem.Text = "Apply Sin"
        '
        'CosToolStripMenuItem
        '
        Me.CosToolStripMenuItem.Name = "CosToolStripMenuItem"
        Me.CosToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.CosToolStripMenuItem.Text = "Apply Cos"
        '
        'TanToolStripMenuItem
        '
        Me.TanToolStripMenuItem.Name = "TanToolStripMenuItem"
        Me.TanToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.TanToolStripMenuItem.Text = "Apply Tan"
        '
        'LogToolStripMenuItem
        '
        Me.LogToolStripMenuItem.Name = "LogToolStripMenuItem"
        Me.LogToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.LogToolStripMenuItem.Text = "Apply Log10"
        '
        'PiToolStripMenuItem
        '
        Me.PiToolStripMenuItem.Name = "PiToolStripMenuItem"
        Me.PiToolStripMenuItem.Size = New System.Drawing.Size(140, 22)
        Me.PiToolStripMenuItem.Text = "Insert (pi)"
        '
        'MenuStripInvisible
        '
        Me.MenuStripInvisible.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem1})
        Me.MenuStripInvisible.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripInvisible.Name = "MenuStripInvisible"
        Me.MenuStripInvisible.Size = New System.Drawing.Size(470, 24)
        Me.MenuStripInvisible.TabIndex = 7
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
        'Form1
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(470, 459)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStripInvisible)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Form1"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBoxMemory.ResumeLayout(False)
        Me.GroupBoxMemory.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.PanelData.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBoxArc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ContextMenuStrip3.ResumeLayout(False)
        Me.MenuStripInvisible.ResumeLayout(False)
        Me.MenuStripInvisible.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
