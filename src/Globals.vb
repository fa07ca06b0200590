''' <summary>
''' Program-wide state shared by FormMDI and the windows it opens, and the closing routine.
''' </summary>
Module Globals
    Public startupdone As Boolean
    Public demoversion As Boolean
    Public paidversion As Boolean
    ''' <summary>
    ''' Untyped, so that FormMDI's test against False and About's test against "" both hold while
    ''' it is unset.
    ''' </summary>
    Public preregistered As Object
    Public licensecode As String = ""
    Public applicationname As String
    ''' <summary>
    ''' Full path of the saved licence file, set by FormMDI_Load.
    ''' </summary>
    Public setup3 As String
    Public decsep As String
    Public allwindowsopened As Boolean
    Public frmCalculator As Form1
    Public frmFinance As FormFinance
    Public frmFinance2 As FormFinance2
    ''' <summary>
    ''' The right-angle triangle is Form1's Geom page, shown in a Form1 of its own.
    ''' </summary>
    Public frmTriangle As Form1
    Public frmTriangle2 As FormIrrTriangle
    Public frmArc As FormArc
    Public frmConversions As FormConversions

    ''' <summary>
    ''' Shows the closing dialog. Its timer closes it after five seconds unless it is clicked.
    ''' </summary>
    Public Sub closeit()
        Dim frm As New FormDaldanor
        frm.Timer1.Interval = 5000
        frm.Timer1.Start()
        frm.ShowDialog()
    End Sub
End Module
