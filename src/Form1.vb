' Declares the controls and form-wide state of a Windows Forms window built around tab pages, text
' boxes and buttons, together with its construction and disposal. The constructor builds the base
' Form first and then calls InitializeComponent, so every WithEvents control field is assigned
' only after that call returns. Dispose releases the components container before the base form
' tears down its own resources. The remaining fields hold shared mode flags, counters, fixed-size
' arrays and helper objects.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' Field initializers, such as the FormDays instance and the mode flags, run right after
        ' this base call and before InitializeComponent.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose, where disposing is True, and not
        ' during finalization, where other managed objects may already be gone.
        If disposing Then
            ' The container can be Nothing if no component needed one, so the check avoids a
            ' NullReferenceException.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether disposing is True or False, so the form's own resources are
        ' always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, assigning a control to one attaches its
    ''' Handles clauses, and replacing it moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBoxAmount As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTotal As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxMemory As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxMemory1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMemory2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMemory3 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonApply1 As System.Windows.Forms.Button
    Friend WithEvents ButtonApply2 As System.Windows.Forms.Button
    Friend WithEvents ButtonApply3 As System.Windows.Forms.Button
    Friend WithEvents ButtonMemory As System.Windows.Forms.Button
    Friend WithEvents ListBoxPaperTape As System.Windows.Forms.ListBox
    Friend WithEvents ButtonRollback As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Field0 As System.Windows.Forms.TextBox
    Friend WithEvents Field1 As System.Windows.Forms.TextBox
    Friend WithEvents Field2 As System.Windows.Forms.TextBox
    Friend WithEvents Field3 As System.Windows.Forms.TextBox
    Friend WithEvents Field4 As System.Windows.Forms.TextBox
    Friend WithEvents Button0 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ButtonClear As System.Windows.Forms.Button
    Friend WithEvents TextBoxResult As System.Windows.Forms.TextBox
    Friend WithEvents TheLabel4 As System.Windows.Forms.Label
    Friend WithEvents TheLabel2 As System.Windows.Forms.Label
    Friend WithEvents TheLabel1 As System.Windows.Forms.Label
    Friend WithEvents TheLabel0 As System.Windows.Forms.Label
    Friend WithEvents ButtonInsertRow As System.Windows.Forms.Button
    Friend WithEvents ButtonDeleteRow As System.Windows.Forms.Button
    Friend WithEvents LabelPeriod As System.Windows.Forms.Label
    Friend WithEvents ButtonIRR As System.Windows.Forms.Button
    Friend WithEvents TextBoxResult2 As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPV As System.Windows.Forms.Button
    Friend WithEvents TextBoxInterest As System.Windows.Forms.TextBox
    Friend WithEvents ButtonFV As System.Windows.Forms.Button
    Friend WithEvents ButtonTotal As System.Windows.Forms.Button
    Friend WithEvents PanelData As System.Windows.Forms.Panel
    Friend WithEvents TextBoxData1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxData2 As System.Windows.Forms.TextBox
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
    Friend WithEvents ButtonClear2 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
#End Region

#Region "decl"
    Private b(25) As PictureBox
    Private entrymode As Boolean = True
    Private calcmode As String = "add"
    ''' <summary>
    ''' The string literal is converted to Single implicitly, which compiles only with Option Strict
    ''' Off.
    ''' </summary>
    Private percent As Single = ("0.00")
    Private lastoperation As Integer = 16
    Public tb As TextBox
    Private CurrentIndex As Integer
    Private datachanged As Boolean
    ''' <summary>
    ''' The array has 251 rows, indices 0 to 250, and 3 columns, indices 0 to 2.
    ''' </summary>
    Private cflowarray(250, 2) As Single
    Private totalvar, abstotal As Single
    ''' <summary>
    ''' Each array holds ten TextBox references, indices 0 to 9, and every element is Nothing until
    ''' assigned.
    ''' </summary>
    Private data1(9), data2(9) As TextBox
    Private data_index As Integer
    Private maxrow As Integer = 0
    ''' <summary>
    ''' The array has 251 rows and 2 string columns, indices 0 and 1.
    ''' </summary>
    Private data_array(250, 1) As String
    Private suspendchanges As Boolean
    ''' <summary>
    ''' A new FormDays is created once for each Form1 instance, as part of field initialization.
    ''' </summary>
    Private frmDays As New FormDays
    Private trig As String = ""
    Private amount_total As Double
    Private periods_str As String
    Private defaultresponse As String = ""
    Private dec As Integer = 2
    Private pow As Integer = 2
    Private outp As Output
    Private inp As Input
    Private numtextboxinput1 As NumericTextBox
    Private numtextboxinput2 As NumericTextBox
    
#End Region

#Region "controls"
   
    ''' <summary>
    ''' These fields are declared WithEvents too, so they take part in the same Handles wiring as
    ''' the designer fields.
    ''' </summary>
    Friend WithEvents ComboBoxDue As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
#End Region


End Class
