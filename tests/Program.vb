Imports System.Linq
Imports System.Reflection

''' <summary>
''' Starts the program the way My.Application does and answers the modal dialogs that a step opens.
''' </summary>
Module Program
    ''' <summary>
    ''' The text of each message box, in the order they were closed.
    ''' </summary>
    Public Messages As New List(Of String)
    ''' <summary>
    ''' The caption of every modal dialog that was answered or closed.
    ''' </summary>
    Public Captions As New List(Of String)
    Private answers As New Queue(Of Object)
    Private WithEvents watcher As New Timer With {.Interval = 30}

    ''' <summary>
    ''' Resets the program-wide state, points the application-data folder at a new temporary one
    ''' (or keeps the last one) and shows FormMDI, whose Load creates the calculator and whose
    ''' activation shows it.
    ''' </summary>
    Function Start(Optional ByVal keepFolder As Boolean = False) As FormMDI
        If Not keepFolder Then
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", IO.Path.Combine(IO.Path.GetTempPath(), "mathwiz-" & Guid.NewGuid().ToString("N")))
        End If
        startupdone = False
        allwindowsopened = False
        demoversion = False
        licensecode = ""
        watcher.Start()
        Dim mdi As New FormMDI
        mdi.Show()
        ' Without a window manager nothing activates the window, so its Activated handler, which
        ' shows the calculator, is raised here.
        Raise(mdi, "OnActivated", EventArgs.Empty)
        Application.DoEvents()
        Return mdi
    End Function

    ''' <summary>
    ''' What the next modal dialogs get: a String is typed into the input box, which is then
    ''' confirmed; an Action(Of Form) is run on the dialog and closes it. A dialog with nothing
    ''' queued is closed as it is.
    ''' </summary>
    Sub Answer(ByVal ParamArray items() As Object)
        For Each item In items
            answers.Enqueue(item)
        Next
    End Sub

    ''' <summary>
    ''' Disposes every open window without the closing dialogs and forgets the answers.
    ''' </summary>
    Sub [Stop]()
        watcher.Stop()
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse().ToList()
            f.Dispose()
        Next
        Messages.Clear()
        Captions.Clear()
        answers.Clear()
    End Sub

    Private Sub watcher_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watcher.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.IsDisposed OrElse Not f.Modal OrElse Not f.Visible Then Continue For
            Captions.Add(f.Text)
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                f.Close()
            ElseIf answers.Count = 0 Then
                f.Close()
            ElseIf TypeOf answers.Peek() Is String Then
                f.Controls.OfType(Of TextBox)().First().Text = CStr(answers.Dequeue())
                f.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
            Else
                CType(answers.Dequeue(), Action(Of Form))(f)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Calls a control's protected On... method, so its event reaches the program's handlers as
    ''' it does from the keyboard or mouse.
    ''' </summary>
    Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {args.GetType()}, Nothing).Invoke(target, New Object() {args})
    End Sub

    ''' <summary>
    ''' Reads a private field of a window, such as its keypad boxes b or its data rows.
    ''' </summary>
    Function Field(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>
    ''' Presses keypad box n of a window with the mouse button given.
    ''' </summary>
    Sub Press(ByVal owner As Form, ByVal eventMethod As String, ByVal ParamArray keys() As Integer)
        For Each n In keys
            Raise(CType(Field(owner, "b"), PictureBox())(n), eventMethod, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Next
    End Sub

    ''' <summary>
    ''' Fails with both values in the message when they differ.
    ''' </summary>
    Sub Expect(ByVal expected As Object, ByVal actual As Object)
        If Not Equals(expected, actual) Then
            Throw New Exception("expected <" & CStr(expected) & "> but was <" & CStr(actual) & ">")
        End If
    End Sub

    ''' <summary>
    ''' Fails unless the text is a number within the tolerance of the expected value.
    ''' </summary>
    Sub ExpectNear(ByVal expected As Double, ByVal actual As String, Optional ByVal tolerance As Double = 0.001)
        If Not IsNumeric(actual) OrElse Math.Abs(CDbl(actual) - expected) > tolerance Then
            Throw New Exception("expected about " & expected & " but was <" & actual & ">")
        End If
    End Sub
End Module
