Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D
''' <summary>
''' The MDI main window: it loads the license code and the decimal separator at start, hosts one
''' child form at a time in its client area, and draws hover outlines on its menu buttons. Child
''' forms are kept in module-level variables. They are created lazily and swapped by openwindow.
''' </summary>
Public Class FormMDI
    ''' <summary>
    ''' One flag shared by all six menu buttons. MouseEnter sets it and MouseLeave clears it, then
    ''' each calls Refresh on its own button. Only that button repaints at once, so only it picks up
    ''' the hover outline.
    ''' </summary>
    Dim hovered As Boolean = False
    ''' <summary>
    ''' Fires on every activation. The startupdone flag makes sure the calculator is attached and
    ''' shown only the first time. It depends on Load having already created frmCalculator.
    ''' </summary>
    Private Sub FormMDI_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Lets pending window messages run first, so the MDI frame is laid out before the first
        ' child appears inside it.
        Application.DoEvents()
        If startupdone = False Then
            frmCalculator.MdiParent = Me
            frmCalculator.Show()
            startupdone = True
        End If
    End Sub
    ''' <summary>
    ''' The notices appear only in demo mode. A licensed session closes with no message.
    ''' </summary>
    Private Sub FormMDI_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim fname As String
        If demoversion Then
            Dim fileInfo As System.IO.FileInfo
            ' The age is measured from the executable file's creation time, not from any stored
            ' install date.
            fileInfo = My.Computer.FileSystem.GetFileInfo(Application.ExecutablePath)
            Dim startdate As Date = fileInfo.CreationTime
            ' ToOADate gives days as a Double, and assigning it to Long rounds it. The difference
            ' below is therefore a whole number of days since the file was created.
            Dim timespan As Long = startdate.ToOADate
            Dim enddate As Date = Now()
            Dim tm2 As Long = enddate.ToOADate
            ' The day count is appended to the end of the message text.
            fname = "You have been using the Daldanor Mathwiz program.  The program is free for educational and personal use.  For business use, companies more than three (3) employees, a license is required.  For inquiries or other software, please visit www.vendor.example. " & tm2 - timespan
            MessageBox.Show(fname, "Daldanor Mathwiz", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The second notice appears only when more than 600 such days have passed.
            If tm2 - timespan > 600 Then
                fname = "At your earliest convenience, please download newest version of Daldanor Mathwiz. Download the program from www.vendor.example."
                MessageBox.Show(fname, "Daldanor Mathwiz", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Order matters here. The settings folder and the setup3 path must exist before the license
    ''' read, the license must be known before checklicense runs, and frmCalculator must be created
    ''' before Activated shows it.
    ''' </summary>
    Private Sub FormMDI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        paidversion = False
        applicationname = "Daldanor Mathwiz"
        Me.Text = applicationname & " " & Application.ProductVersion.Substring(0, 3)
        ' The per-user application data folder holds setup3.xml, which the Register menu writes
        ' and this method reads back.
        Dim t As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\DaldanorApps\Mathwizw"
        ' test if directory preferences exists in My Computer
        If Not (IO.Directory.Exists(t)) Then
            'directory does not exist - must create it
            Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory(t)
        End If
        setup3 = t + "\setup3.xml"
        ' The file is read only when preregistered is False. A missing or malformed file raises an
        ' exception that is swallowed, and licensecode keeps whatever value it already had.
        If preregistered = False Then
            Try
                Dim ds1 As DataSet = New DataSet()
                ds1.ReadXml(setup3)
                Dim t1 As DataTable = ds1.Tables(0)
                ' A filter of "True" matches every row. The loop therefore leaves licensecode
                ' holding the Lic value of the last row.
                Dim dr() As DataRow = t1.Select("True")
                For Each drr As DataRow In dr
                    licensecode = drr("Lic")
                Next
                ds1.Clear()
            Catch ex As Exception

            End Try
        End If

        ' An empty code means demo mode with no validation. Any other value goes through
        ' checklicense, which can itself switch back to demo and clear the code.
        If licensecode = "" Then
            demoversion = True
        Else
            ' This call is not inside the Try, so an exception thrown by checklicense would escape
            ' Load.
            checklicense(41, 37)
        End If
        'find the decimal separator for the language  
        Try
            Dim s1 As String = System.Globalization.CultureInfo.CurrentCulture.ToString
            ' Passing False for useUserOverride takes the culture's default number format and
            ' ignores any separator the user customised in Windows settings.
            Dim myCI As New System.Globalization.CultureInfo(s1, False)
            'The CultureInfo(s1,False) approach only refers to the language
            ' and only the Windows (as opposed to DOS)character set is used
            Dim myNFI As System.Globalization.NumberFormatInfo = myCI.NumberFormat
            ' The currency separator is used, not NumberDecimalSeparator. Most cultures use the
            ' same character for both.
            decsep = myNFI.CurrencyDecimalSeparator

        Catch ex As Exception
        End Try
        ' Falls back to a point when the culture lookup failed and left decsep empty.
        If decsep = "" Then decsep = "."

        ' The calculator is only constructed here. Attaching it to this MDI parent and showing it
        ' waits for the first Activated event.
        frmCalculator = New Form1
        ' Pins the window to the screen origin. The context menu positions below rely on Me.Left
        ' and Me.Top.
        Me.Left = 0
        Me.Top = 0
        Me.Width = 531
        Me.Height = 514

    End Sub
    Private Sub ButtonMenuCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMenuCalc.Click
        ' Clearing the flag before openwindow refreshes all buttons makes the clicked button
        ' redraw with the normal outline.
        hovered = False
        openwindow("calc")
    End Sub
    Private Sub ButtonMenuCalc_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuCalc.MouseEnter
        hovered = True
        ButtonMenuCalc.Refresh()
    End Sub
    Private Sub ButtonMenuCalc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuCalc.MouseLeave
        hovered = False
        ButtonMenuCalc.Refresh()
    End Sub
    ''' <summary>
    ''' The rectangle 0,0,79,39 with a one-pixel pen outlines an 80 by 40 pixel area. The colour
    ''' depends on the shared hovered flag. A disabled button gets no outline.
    ''' </summary>
    Private Sub ButtonMenuCalc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMenuCalc.Paint
        Try
            If ButtonMenuCalc.Enabled Then
                Dim myPen As Pen
                Dim myPen2 As Pen
                If hovered Then
                    myPen = New Pen(System.Drawing.Color.FromArgb(255, 15, 175, 250), 1)
                    e.Graphics.DrawRectangle(myPen, New Rectangle(0, 0, 79, 39))
                Else
                    myPen2 = New Pen(System.Drawing.Color.FromArgb(255, 12, 95, 161), 1)
                    e.Graphics.DrawRectangle(myPen2, New Rectangle(0, 0, 79, 39))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same hover and click pattern as the calculator button, opening the finance child.
    ''' </summary>
    Private Sub ButtonMenuFinance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMenuFinance.Click
        hovered = False
        openwindow("finance")
    End Sub
    Private Sub ButtonMenuFinance_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuFinance.MouseEnter
        hovered = True
        ButtonMenuFinance.Refresh()
    End Sub
    Private Sub ButtonMenuFinance_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuFinance.MouseLeave
        hovered = False
        ButtonMenuFinance.Refresh()
    End Sub
    ''' <summary>
    ''' Same outline rule as ButtonMenuCalc_Paint.
    ''' </summary>
    Private Sub ButtonMenuFinance_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMenuFinance.Paint
        Try
            If ButtonMenuFinance.Enabled Then
                Dim myPen As Pen
                Dim myPen2 As Pen
                If hovered Then
                    myPen = New Pen(System.Drawing.Color.FromArgb(255, 15, 175, 250), 1)
                    e.Graphics.DrawRectangle(myPen, New Rectangle(0, 0, 79, 39))
                Else
                    myPen2 = New Pen(System.Drawing.Color.FromArgb(255, 12, 95, 161), 1)
                    e.Graphics.DrawRectangle(myPen2, New Rectangle(0, 0, 79, 39))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens the cash-flow finance child.
    ''' </summary>
    Private Sub ButtonMenuFinance2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMenuFinance2.Click
        hovered = False
        openwindow("finance2")
    End Sub
    Private Sub ButtonMenuFinance2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuFinance2.MouseEnter
        hovered = True
        ButtonMenuFinance2.Refresh()
    End Sub
    Private Sub ButtonMenuFinance2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuFinance2.MouseLeave
        hovered = False
        ButtonMenuFinance2.Refresh()
    End Sub
    ''' <summary>
    ''' Same outline rule as ButtonMenuCalc_Paint.
    ''' </summary>
    Private Sub ButtonMenuFinance2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMenuFinance2.Paint
        Try
            If ButtonMenuFinance2.Enabled Then
                Dim myPen As Pen
                Dim myPen2 As Pen
                If hovered Then
                    myPen = New Pen(System.Drawing.Color.FromArgb(255, 15, 175, 250), 1)
                    e.Graphics.DrawRectangle(myPen, New Rectangle(0, 0, 79, 39))
                Else
                    myPen2 = New Pen(System.Drawing.Color.FromArgb(255, 12, 95, 161), 1)
                    e.Graphics.DrawRectangle(myPen2, New Rectangle(0, 0, 79, 39))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Geometry, Options and Help open context menus instead of child forms.
    ''' </summary>
    Private Sub ButtonMenuGeometry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMenuGeometry.Click
        hovered = False
        ' The menu position is in screen coordinates, built from the form origin plus the button
        ' offset. For example, with the form at 0,0 (as set in Load), a button at Left 170 and a
        ' panel 50 high, the menu opens at 178,60.
        ContextMenuStripGeometry.Show(Me.Left + ButtonMenuGeometry.Left + 8, Me.Top + PanelMenu.Height + 10)
        ' Moving focus to the panel keeps the clicked button from holding focus while the menu is
        ' open.
        PanelMenu.Focus()
    End Sub
    Private Sub ButtonMenuGeometry_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuGeometry.MouseEnter
        hovered = True
        ButtonMenuGeometry.Refresh()
    End Sub
    Private Sub ButtonMenuGeometry_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuGeometry.MouseLeave
        hovered = False
        ButtonMenuGeometry.Refresh()
    End Sub
    ''' <summary>
    ''' Same outline rule as ButtonMenuCalc_Paint.
    ''' </summary>
    Private Sub ButtonMenuGeometry_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMenuGeometry.Paint
        Try
            If ButtonMenuGeometry.Enabled Then

                Dim myPen As Pen
                Dim myPen2 As Pen
                If hovered Then
                    myPen = New Pen(System.Drawing.Color.FromArgb(255, 15, 175, 250), 1)
                    e.Graphics.DrawRectangle(myPen, New Rectangle(0, 0, 79, 39))
                Else
                    myPen2 = New Pen(System.Drawing.Color.FromArgb(255, 12, 95, 161), 1)
                    e.Graphics.DrawRectangle(myPen2, New Rectangle(0, 0, 79, 39))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same context-menu placement as the Geometry button, using the Options button's offset.
    ''' </summary>
    Private Sub ButtonMenuOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMenuOptions.Click
        hovered = False
        ContextMenuStripOptions.Show(Me.Left + ButtonMenuOptions.Left + 8, Me.Top + PanelMenu.Height + 10)
        PanelMenu.Focus()
    End Sub
    Private Sub ButtonMenuOptions_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuOptions.MouseEnter
        hovered = True
        ButtonMenuOptions.Refresh()
    End Sub
    Private Sub ButtonMenuOptions_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuOptions.MouseLeave
        hovered = False
        ButtonMenuOptions.Refresh()
    End Sub
    Private Sub ButtonMenuOptions_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMenuOptions.Paint
        Try
            If ButtonMenuOptions.Enabled Then
                Dim myPen As Pen
                Dim myPen2 As Pen
                If hovered Then
                    myPen = New Pen(System.Drawing.Color.FromArgb(255, 15, 175, 250), 1)
                    e.Graphics.DrawRectangle(myPen, New Rectangle(0, 0, 79, 39))
                Else
                    myPen2 = New Pen(System.Drawing.Color.FromArgb(255, 12, 95, 161), 1)
                    e.Graphics.DrawRectangle(myPen2, New Rectangle(0, 0, 79, 39))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same context-menu placement, using the Help button's offset.
    ''' </summary>
    Private Sub ButtonMenuHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMenuHelp.Click
        hovered = False
        ContextMenuStripHelp.Show(Me.Left + ButtonMenuHelp.Left + 8, Me.Top + PanelMenu.Height + 10)
        PanelMenu.Focus()
    End Sub
    Private Sub ButtonMenuHelp_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuHelp.MouseEnter
        hovered = True
        ButtonMenuHelp.Refresh()
    End Sub
    Private Sub ButtonMenuHelp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonMenuHelp.MouseLeave
        hovered = False
        ButtonMenuHelp.Refresh()
    End Sub
    Private Sub ButtonMenuHelp_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ButtonMenuHelp.Paint
        Try
            If ButtonMenuHelp.Enabled Then
                Dim myPen As Pen
                Dim myPen2 As Pen
                If hovered Then
                    myPen = New Pen(System.Drawing.Color.FromArgb(255, 15, 175, 250), 1)
                    e.Graphics.DrawRectangle(myPen, New Rectangle(0, 0, 79, 39))
                Else
                    myPen2 = New Pen(System.Drawing.Color.FromArgb(255, 12, 95, 161), 1)
                    e.Graphics.DrawRectangle(myPen2, New Rectangle(0, 0, 79, 39))
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' closeit runs before the process ends. Its effects depend on code outside this class.
        closeit()
        ' End stops the whole program at once, so no statement after it and no further handler in
        ' this class runs.
        Application.DoEvents()
        End
    End Sub
    ''' <summary>
    ''' The geometry menu entries map to openwindow keys: "triangle", "irrtriangle" and "arc".
    ''' </summary>
    Private Sub TrianglerightangleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrianglerightangleToolStripMenuItem.Click
        openwindow("triangle")
    End Sub
    Private Sub TriangleIrregularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TriangleIrregularToolStripMenuItem.Click
        openwindow("irrtriangle")
    End Sub
    Private Sub ArcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArcToolStripMenuItem.Click
        openwindow("arc")
    End Sub
    Private Sub HelpToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem2.Click

        ' The guide is expected next to the executable.
        Dim manual As String = Application.StartupPath & "\Mathwiz_user_guide.pdf"
        Try
            Dim p As New Process
            p.StartInfo.FileName = manual
            ' Starting a PDF path relies on the shell's file association. A missing file or a
            ' missing viewer both land in the catch with the same message.
            p.Start()
        Catch ex As Exception
            MessageBox.Show("Cannot find " + manual + " file, or a PDF viewer is not available.  Please download the file from www.vendor.example/manuals.html. ", "Help", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    Private Sub FAQToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FAQToolStripMenuItem.Click
        Try
            Dim p As New Process
            ' Starting a URL hands it to the default browser through the shell. Any failure only
            ' produces a beep.
            p.StartInfo.FileName = "http://vendor.example/faq/mathwiz.html"
            p.Start()
            ' Close releases this Process component's resources. It does not close the browser
            ' that was launched.
            p.Close()
        Catch ex As Exception
            Beep()
        End Try
    End Sub
    Private Sub UpdateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateToolStripMenuItem.Click
        Try
            Dim p As New Process
            p.StartInfo.FileName = "http://vendor.example/updates/mathwiz.html"
            p.Start()
            p.Close()

        Catch ex As Exception
            Beep()

        End Try

    End Sub
    Private Sub CompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyToolStripMenuItem.Click
        Try
            Dim p As New Process
            p.StartInfo.FileName = "http://vendor.example"
            p.Start()
            p.Close()

        Catch ex As Exception
            Beep()

        End Try
    End Sub
    ''' <summary>
    ''' Builds the About text line by line. The license line depends on demoversion and on whether a
    ''' license code or a preregistered name is present.
    ''' </summary>
    Private Sub SboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim mystr As String

        Try
            mystr = applicationname
            mystr = mystr & vbCrLf & vbCrLf & "Version " & Application.ProductVersion
            mystr = mystr & vbCrLf & vbCrLf & "Copyright 1995-2014.  All Rights Reserved."
            mystr = mystr & vbCrLf & vbCrLf & "Supplied AS IS without any warranties and without any liability."
            mystr = mystr & vbCrLf & vbCrLf & "www.vendor.example"

            If (demoversion = False) Then
                If licensecode <> "" Then
                    ' Only the text from index 15 onward is shown. A 24-character code, for
                    ' example, displays its last 9 characters.
                    If licensecode <> "" And licensecode.Length > 15 Then
                        mystr = mystr & vbCrLf & vbCrLf & "License: " & licensecode.Substring(15)
                    End If
                Else
                    If preregistered <> "" Then
                        mystr = mystr & vbCrLf & vbCrLf & "Licensed: " & preregistered
                    Else
                        mystr = mystr & vbCrLf & vbCrLf & "DEMO VERSION"
                    End If
                End If
            Else
                mystr = mystr & vbCrLf & vbCrLf & "DEMO VERSION"
            End If
            MessageBox.Show(mystr, "About", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Stores the entered code for the next start. Nothing is validated here, because checklicense
    ''' runs only from Load.
    ''' </summary>
    Private Sub RegisterToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem1.Click
        Dim uname As String

        ' Turning off TopMost keeps this window from covering the input dialog.
        Me.TopMost = False
        uname = InputBox("Please enter License Code.  The code is a text string of about 24 characters.  To avoid typo errors, it is suggested that you copy/paste the code. ", "Registration")
        ' InputBox returns an empty string on Cancel, so cancelling or entering only blanks leaves
        ' the existing file untouched.
        If uname.Trim <> "" Then
            ' Overwrites setup3.xml with a single Setup element containing one Lic element. This
            ' is the shape Load reads back through DataSet.ReadXml as the first table.
            Dim xw As New Xml.XmlTextWriter(setup3, System.Text.Encoding.UTF8)
            xw.WriteStartDocument()
            xw.WriteStartElement("Setup")
            xw.WriteStartElement("Lic")
            ' The code is trimmed and upper-cased. The check maps letters by their character
            ' codes, so case matters there.
            xw.WriteString(uname.Trim.ToUpper)
            xw.WriteEndElement()
            xw.WriteEndDocument()
            xw.Flush()
            xw.Close()
            ' The new code takes effect only after a restart, when Load reads the file again.
            MessageBox.Show("Please restart the program.", "Registration", MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' The status-bar label behaves as a web link, with the same launch-and-beep handling as the
    ''' menu links.
    ''' </summary>
    Private Sub ToolStripStatusLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel2.Click
        Try
            Dim p As New Process
            p.StartInfo.FileName = "http://vendor.example"
            p.Start()
            p.Close()

        Catch ex As Exception
            Beep()

        End Try
    End Sub

    ''' <summary>
    ''' Conversions and trig both use the same frmConversions instance. openwindow decides which of
    ''' its buttons is shown.
    ''' </summary>
    Private Sub MiscellaneousConversionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MiscellaneousConversionsToolStripMenuItem.Click
        openwindow("conversion")
    End Sub
    Private Sub SimCosTanEtcToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimCosTanEtcToolStripMenuItem.Click
        openwindow("cos")
    End Sub
    ''' <summary>
    ''' Shows exactly one child form, chosen by key. Every known child is hidden first. An unknown
    ''' key leaves all of them hidden and the caption label unchanged.
    ''' </summary>
    Public Sub openwindow(ByVal w As String)
        ' The remaining child forms are created on the first call only. Later calls reuse the same
        ' instances, so field values entered in a form survive switching away and back.
        If allwindowsopened = False Then
            frmFinance = New FormFinance
            frmFinance2 = New FormFinance2
            ' The triangle view is a second, separate instance of Form1, the same type as the
            ' calculator.
            frmTriangle = New Form1
            frmTriangle2 = New FormIrrTriangle
            frmArc = New FormArc
            frmConversions = New FormConversions
            allwindowsopened = True
        End If
        ' Repainting every menu button clears any leftover hover outline, since hovered has just
        ' been set to False by the click handler.
        ButtonMenuCalc.Refresh()
        ButtonMenuFinance.Refresh()
        ButtonMenuFinance2.Refresh()
        ButtonMenuGeometry.Refresh()
        ButtonMenuOptions.Refresh()
        ButtonMenuHelp.Refresh()
        frmCalculator.Hide()
        frmFinance.Hide()
        frmFinance2.Hide()
        frmTriangle.Hide()
        frmTriangle2.Hide()
        frmArc.Hide()
        frmConversions.Hide()
        ' For each key the child is attached to this MDI parent, shown, and its first input box
        ' focused. That box is also stored in the child's tb field.
        Select Case w
            Case "calc"
                frmCalculator.MdiParent = Me
                Label1.Text = "Calculator"
                frmCalculator.Show()
                frmCalculator.TextBoxAmount.Focus()
                frmCalculator.tb = frmCalculator.TextBoxAmount
            Case "finance"
                Label1.Text = "Finance"
                frmFinance.MdiParent = Me
                frmFinance.Show()
                frmFinance.Field0.Focus()
                frmFinance.tb = frmFinance.Field0
            Case "finance2"
                Label1.Text = "Finance - Cashflow"
                frmFinance2.MdiParent = Me
                frmFinance2.Show()
                frmFinance2.TextBoxInterest.Focus()
                frmFinance2.tb = frmFinance2.TextBoxInterest
            Case "triangle"
                Label1.Text = "Geometry - Triangle"
                frmTriangle.MdiParent = Me
                frmTriangle.Show()
                ' The triangle view opens on TabPage4 each time, whatever tab was selected before.
                frmTriangle.TabControl1.SelectedTab = frmTriangle.TabPage4
                frmTriangle.TrigTextBox1.Focus()
                frmTriangle.tb = frmTriangle.TrigTextBox1
            Case "irrtriangle"
                Label1.Text = "Geometry - Irregular Triangle"
                frmTriangle2.MdiParent = Me
                frmTriangle2.Show()
                frmTriangle2.TextBoxSideA.Focus()
                frmTriangle2.tb = frmTriangle2.TextBoxSideA
            Case "arc"
                Label1.Text = "Geometry -Arc"

                frmArc.MdiParent = Me
                ' The arc result label is cleared on every visit, but its input box keeps its last
                ' value.
                frmArc.LabelResult.Text = ""
                frmArc.Show()
                ' Failures when focusing the arc input or setting tb are swallowed, so the form
                ' stays shown either way.
                Try
                    frmArc.TextBoxInput1.Focus()
                    frmArc.tb = frmArc.TextBoxInput1

                Catch ex As Exception

                End Try
            Case "cos"
                ' In trig mode the conversion button is hidden and the trig button is moved to Top
                ' 59. The conversion case does the reverse, so both buttons occupy the same spot.
                frmConversions.ButtonConversion.Visible = False
                frmConversions.ButtonCos.Top = 59
                frmConversions.ButtonCos.Visible = True
                frmConversions.TextBox1.Text = ""
                frmConversions.LabelResult.Text = ""
                ' The form is still hidden at this point. The Focus call made after Show is the
                ' one the user sees.
                frmConversions.TextBox1.Focus()
                Label1.Text = "Cos, sin, tan ..."
                frmConversions.MdiParent = Me
                frmConversions.Show()
                frmConversions.TextBox1.Focus()
                frmConversions.tb = frmConversions.TextBox1
            Case "conversion"
                frmConversions.ButtonCos.Visible = False
                frmConversions.ButtonConversion.Top = 59
                frmConversions.ButtonConversion.Visible = True
                frmConversions.TextBox1.Text = ""
                frmConversions.LabelResult.Text = ""
                frmConversions.TextBox1.Focus()
                Label1.Text = "Miscellaneous conversions"
                frmConversions.MdiParent = Me
                frmConversions.Show()
                frmConversions.TextBox1.Focus()
                frmConversions.tb = frmConversions.TextBox1
        End Select
    End Sub
    ''' <summary>
    ''' Checks licensecode in three stages and returns at the first failure. A failure sets demo
    ''' mode, clears the code and shows a message whose asterisk count (one, two or three)
    ''' identifies the stage that failed.
    ''' </summary>
    Public Sub checklicense(ByVal code1 As Integer, ByVal code2 As Integer)
        Dim dt As Integer
        Dim i As Integer
        Dim t1 As String = licensecode
        Dim sum As Integer
        Dim xout(9) As Integer
        Dim datek As Long
        Dim sdate As String
        ' Stage one is length. A code shorter than 12 characters is rejected before any Substring
        ' call is made.
        If t1.Length < 12 Then
            demoversion = True
            licensecode = ""
            MessageBox.Show("You have entered an incorrect license code.  System reverts back to Demo mode*.", "Error26", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' A dash at index 2 or later splits the code. The part after the dash is kept trimmed in
        ' sdate, and the checks below use only the part before it.
        dt = t1.IndexOf("-")
        If dt > 1 Then
            sdate = t1.Substring(dt + 1).Trim
            t1 = t1.Substring(0, dt)
        End If
        ' Each of the first eight characters is mapped to its character code minus 65. For
        ' example, "C" gives 2. Each value is then multiplied by code1 and added to sum.
        For i = 0 To 7
            xout(i) = Asc(t1.Substring(i, 1)) - 65
            sum += xout(i) * code1
        Next

        ' The fourth character is weighted less. For example, a "D" there gives xout(3) = 3, which
        ' adds 3*code1 in the loop and then removes 9.
        sum -= (xout(3) * 3)
        sum += 1500
        ' Stage two compares characters 8 to 11 of the code as text with the decimal form of sum.
        ' A sum that is not exactly four digits can never match.
        If t1.Substring(8, 4) <> sum.ToString() Then
            demoversion = True
            licensecode = ""
            MessageBox.Show("You have entered an incorrect license code.  System reverts back to Demo mode**.", "Error27", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        'date information
        datek = CLng(t1.Substring(15, 9))
        dt = CDbl(t1.Substring(12, 3)) - 100
        ' Stage three reads digits 15 to 23 as a number and digits 12 to 14 minus 100, and
        ' requires the first modulo code2 to equal the second. A code too short for these
        ' positions, or one with non-digits there, makes Substring or CLng throw, and this method
        ' does not catch it.
        If datek Mod code2 <> dt Then
            demoversion = True
            licensecode = ""
            MessageBox.Show("You have entered an incorrect license code.  System reverts back to Demo mode***.", "Error28", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If


        ' Only a code that passes all three stages reaches here and keeps licensecode unchanged.
        demoversion = False

    End Sub
    ''' <summary>
    ''' Once licensed, the Register entry is disabled each time the Help menu opens. It is never
    ''' re-enabled here.
    ''' </summary>
    Private Sub ContextMenuStripHelp_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripHelp.Opening
        If demoversion = False Then RegisterToolStripMenuItem1.Enabled = False
    End Sub
    ''' <summary>
    ''' Shows only static text about the standard Windows clipboard shortcuts.
    ''' </summary>
    Private Sub LinkLabelCopyPaste_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelCopyPaste.LinkClicked
        Dim mystr As String
        mystr = "For Copy/Paste functions use the standard Windows shortcuts: "
        mystr += vbCrLf + vbCrLf
        mystr += "CTRL+C for Copy" & vbCrLf
        mystr += "CTRL+V for Paste" & vbCrLf
        mystr += "CTRL+X for Cut" & vbCrLf
        mystr += "CTRL+Z for Undo" & vbCrLf
        MessageBox.Show(mystr, "Copy/Paste", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
    ''' <summary>
    ''' Shows only static text about input methods.
    ''' </summary>
    Private Sub LinkLabelKeys_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabelKeys.LinkClicked
        Dim mystr As String = "You can use either the number buttons on the screen or the computer keyboard. "
        MessageBox.Show(mystr, "Keys", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
End Class
