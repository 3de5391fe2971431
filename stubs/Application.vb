' Stand-in for the members of System.Windows.Forms.Application that the program calls by the short
' name Application, for Application.Restart, which fails on this machine's Mono when it is called
' from a dialog (Form3): its Exit ends only the dialog's message loop, so the old copy never ends,
' and the new copy finds it still holding the single-instance socket and exits. This class in the
' program's namespace is found before the imported System.Windows.Forms.Application; the other
' members hand on to it.
Namespace FreeOCR

    Public Class Application
        Public Shared ReadOnly Property StartupPath() As String
            Get
                Return Global.System.Windows.Forms.Application.StartupPath
            End Get
        End Property

        Public Shared Sub DoEvents()
            Global.System.Windows.Forms.Application.DoEvents()
        End Sub

        Public Shared Sub [Exit]()
            Global.System.Windows.Forms.Application.Exit()
        End Sub

        ''' <summary>
        ''' Closes the open dialogs, exits from the main message loop once theirs have ended, and
        ''' starts the program again with its arguments when this process ends, after the program
        ''' has let go of its single-instance socket.
        ''' </summary>
        Public Shared Sub Restart()
            Dim arguments As String = String.Join(" ", Environment.GetCommandLineArgs().Skip(1).Select(Function(a) """" & a & """"))
            Dim again As New Global.System.Diagnostics.ProcessStartInfo(Global.System.Windows.Forms.Application.ExecutablePath, arguments) With {.UseShellExecute = False}
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Global.System.Diagnostics.Process.Start(again)
            For Each dialog As Form In Global.System.Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                dialog.Close()
            Next
            Dim later As New Timer With {.Interval = 1}
            AddHandler later.Tick, Sub()
                                       later.Dispose()
                                       Global.System.Windows.Forms.Application.Exit()
                                   End Sub
            later.Start()
        End Sub
    End Class

End Namespace
