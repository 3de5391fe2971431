Imports System.Reflection

''' <summary>
''' Runs the test classes (public classes whose names end in "Tests"; each public Sub is a test).
''' With no argument, each class runs in a process of its own, so each starts from a fresh program
''' as a user's start does; with a class name, that class's tests run here on this one thread.
''' Ends with the line "N passed, N failed".
''' </summary>
Module Runner
    ' Set by a test that runs the program in processes of its own: this exe then runs as a copy of
    ' the program (LanguageDownloadTests.RunCopy), and so does every copy the program restarts.
    Public Const CopiesLog As String = "FREEOCR_TESTS_COPIES_LOG"

    <STAThread()>
    Function Main(ByVal args As String()) As Integer
        If Environment.GetEnvironmentVariable(CopiesLog) IsNot Nothing Then Return LanguageDownloadTests.RunCopy(Environment.GetEnvironmentVariable(CopiesLog), args)
        Dim classes = GetType(Runner).Assembly.GetTypes().Where(Function(t) t.IsPublic AndAlso t.Name.EndsWith("Tests")).OrderBy(Function(t) t.Name).ToList()
        If args.Length = 0 Then Return RunAll(classes)
        For Each test As MethodInfo In Tests(classes.Single(Function(t) t.Name = args(0)))
            Try
                test.Invoke(Activator.CreateInstance(test.DeclaringType), Nothing)
                Console.WriteLine("PASS " & test.DeclaringType.Name & "." & test.Name)
            Catch ex As TargetInvocationException
                Console.WriteLine("FAIL " & test.DeclaringType.Name & "." & test.Name & ": " & ex.InnerException.ToString())
            End Try
        Next
        ' Forms and timers left over must not keep the process alive.
        Environment.Exit(0)
        Return 0
    End Function

    Private Function Tests(ByVal testClass As Type) As IEnumerable(Of MethodInfo)
        Return testClass.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly).Where(Function(m) m.GetParameters().Length = 0 AndAlso m.ReturnType = GetType(Void)).OrderBy(Function(m) m.MetadataToken)
    End Function

    Private Function RunAll(ByVal classes As List(Of Type)) As Integer
        Dim passed As Integer = 0, failed As Integer = 0
        For Each testClass As Type In classes
            Dim reported As Integer = 0
            Dim info As New ProcessStartInfo("mono", """" & Assembly.GetEntryAssembly().Location & """ " & testClass.Name) With {.UseShellExecute = False, .RedirectStandardOutput = True}
            ' Each class's program keeps its settings in a folder of its own, as a fresh install does.
            info.EnvironmentVariables("XDG_DATA_HOME") = Ui.NewFolder()
            Using run As Diagnostics.Process = Diagnostics.Process.Start(info)
                AddHandler run.OutputDataReceived, Sub(s, e)
                                                       If e.Data Is Nothing Then Exit Sub
                                                       Console.WriteLine(e.Data)
                                                       If e.Data.StartsWith("PASS ") Then Threading.Interlocked.Increment(passed) : Threading.Interlocked.Increment(reported)
                                                       If e.Data.StartsWith("FAIL ") Then Threading.Interlocked.Increment(failed) : Threading.Interlocked.Increment(reported)
                                                   End Sub
                run.BeginOutputReadLine()
                If Not run.WaitForExit(300000) Then run.Kill()
                run.WaitForExit()
            End Using
            ' A test that never reported (the class's process hung or crashed) counts as failed.
            Dim missing As Integer = Tests(testClass).Count() - reported
            If missing > 0 Then Console.WriteLine("FAIL " & testClass.Name & ": " & missing & " test(s) did not finish")
            failed += Math.Max(missing, 0)
        Next
        Console.WriteLine(passed & " passed, " & failed & " failed")
        Return If(failed = 0, 0, 1)
    End Function
End Module
