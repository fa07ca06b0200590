''' <summary>
''' Runs every public parameterless Sub of the public classes in this assembly as a test, one after
''' another on this one UI thread, and ends with the line "N passed, N failed".
''' </summary>
Module Runner
    <STAThread>
    Sub Main(ByVal args As String())
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim passed, failed As Integer
        For Each t As Type In GetType(Runner).Assembly.GetTypes()
            If Not t.IsPublic OrElse t.IsAbstract Then Continue For
            For Each m In t.GetMethods(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
                If m.GetParameters().Length > 0 OrElse m.ReturnType IsNot GetType(Void) Then Continue For
                Dim name As String = t.Name & "." & m.Name
                If args.Length > 0 AndAlso Not name.Contains(args(0)) Then Continue For
                Try
                    m.Invoke(Activator.CreateInstance(t), Nothing)
                    passed += 1
                    Console.WriteLine("PASS " & name)
                Catch ex As Reflection.TargetInvocationException
                    failed += 1
                    Console.WriteLine("FAIL " & name & ": " & ex.InnerException.ToString())
                Finally
                    Program.Stop()
                End Try
            Next
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Environment.Exit(If(failed = 0 AndAlso passed > 0, 0, 1))
    End Sub
End Module
