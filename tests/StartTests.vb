''' <summary>
''' The start (job 1) and each window FormMDI opens (job 2).
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' The title takes the first three characters of ProductVersion, such as "1.0" from "1.0.0".
    ''' The period separator comes from the en-US culture that the runner sets.
    ''' </summary>
    Public Sub StartOpensDemoModeWithCalculator()
        Dim mdi = Start()
        Expect("Daldanor Mathwiz " & Application.ProductVersion.Substring(0, 3), mdi.Text)
        Expect(True, demoversion)
        Expect(True, IO.Directory.Exists(IO.Path.GetDirectoryName(setup3.Replace("\", "/"))))
        Expect(GetType(Form1), frmCalculator.GetType())
        Expect(mdi, frmCalculator.MdiParent)
        Expect(True, frmCalculator.Visible)
        Expect(".", decsep)
    End Sub
End Class

''' <summary>
''' Each menu button and item opens its window in place of the last, named under the menu.
''' </summary>
Public Class WindowTests
    ''' <summary>
    ''' Checks that the label under the menu names the window, that the window is visible and
    ''' parented to the main window, and that every other window is hidden, so each opening replaces
    ''' the last one.
    ''' </summary>
    Private Sub Check(ByVal mdi As FormMDI, ByVal label As String, ByVal shown As Form)
        Expect(label, mdi.Label1.Text)
        Expect(True, shown.Visible)
        Expect(mdi, shown.MdiParent)
        For Each other As Form In New Form() {frmCalculator, frmFinance, frmFinance2, frmTriangle, frmTriangle2, frmArc, frmConversions}
            If other IsNot shown Then Expect(False, other.Visible)
        Next
    End Sub

    ''' <summary>
    ''' The conversion and trig items share frmConversions and differ only in which of its two
    ''' buttons is visible. The triangle opens on TabPage4 with tb set to TrigTextBox1, and
    ''' returning to the calculator points tb back at TextBoxAmount.
    ''' </summary>
    Public Sub MenuOpensEachWindow()
        Dim mdi = Start()
        mdi.ButtonMenuFinance.PerformClick()
        Check(mdi, "Finance", frmFinance)
        mdi.ButtonMenuFinance2.PerformClick()
        Check(mdi, "Finance - Cashflow", frmFinance2)
        mdi.TrianglerightangleToolStripMenuItem.PerformClick()
        Check(mdi, "Geometry - Triangle", frmTriangle)
        Expect(frmTriangle.TabPage4, frmTriangle.TabControl1.SelectedTab)
        Expect(frmTriangle.TrigTextBox1, frmTriangle.tb)
        mdi.TriangleIrregularToolStripMenuItem.PerformClick()
        Check(mdi, "Geometry - Irregular Triangle", frmTriangle2)
        mdi.ArcToolStripMenuItem.PerformClick()
        Check(mdi, "Geometry -Arc", frmArc)
        mdi.MiscellaneousConversionsToolStripMenuItem.PerformClick()
        Check(mdi, "Miscellaneous conversions", frmConversions)
        Expect(True, frmConversions.ButtonConversion.Visible)
        Expect(False, frmConversions.ButtonCos.Visible)
        mdi.SimCosTanEtcToolStripMenuItem.PerformClick()
        Check(mdi, "Cos, sin, tan ...", frmConversions)
        Expect(False, frmConversions.ButtonConversion.Visible)
        Expect(True, frmConversions.ButtonCos.Visible)
        mdi.ButtonMenuCalc.PerformClick()
        Check(mdi, "Calculator", frmCalculator)
        Expect(frmCalculator.TextBoxAmount, frmCalculator.tb)
    End Sub
End Class
