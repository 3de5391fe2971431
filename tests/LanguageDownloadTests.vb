''' <summary>Download Languages (Form3), which restarts the program when done.</summary>
Public Class LanguageDownloadTests

    Public Sub TheChosenLanguageIsSavedAndTheProgramEndsThenOneNewCopyShowsItsWindow()
        Dim root As String = Ui.NewFolder()
        Ui.SiteFile(root, "www.quickpdflibrary.com/ocr-lang/fra.zip", "fra data")
        Ui.SiteFile(root, "www.quickpdflibrary.com/ocr-lang/ita.zip", "ita data")
        ' spa is listed but missing, so its download fails.
        Ui.SiteFile(root, "www.quickpdflibrary.com/ocr-lang/index.html", String.Join(vbLf, {"fra", "ita", "spa"}.Select(Function(code) "<a href=""" & code & ".zip"">" & code & ".zip</a>")))
        Ui.ServeSite(root)
        App.Settings.lang = 0
        App.Settings.Save()
        Dim log As String = Path.Combine(Ui.NewFolder(), "copies.txt")
        Dim saved As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "fra.zip")
        Dim info As New ProcessStartInfo("mono", """" & Reflection.Assembly.GetEntryAssembly().Location & """") With {.UseShellExecute = False}
        info.EnvironmentVariables(Runner.CopiesLog) = log
        Dim old As Diagnostics.Process = Diagnostics.Process.Start(info)
        Try
            ' The running copy ends by itself, its settings saved.
            Assert.True(old.WaitForExit(90000), "the old copy did not end")
            ' One new copy starts and shows its main window: it is not turned away as a second one.
            Assert.True(Ui.WaitUntil(Function() File.ReadAllLines(log).Length = 5, 90), File.ReadAllText(log))
            Dim lines As String() = File.ReadAllLines(log)
            Assert.False(Diagnostics.Process.GetProcessById(CInt(lines(4))).HasExited)
            Assert.Equal(0, old.ExitCode)
            Assert.Equal("fra data", File.ReadAllText(saved))
            App.Settings.Reload()
            Assert.Equal(1, App.Settings.lang)
            ' The failed download said so, and the program went on to the next one.
            Assert.Equal({old.Id.ToString(), "fra ita spa", "Could not download spa.zip: The remote server returned an error: (404) Not Found.", "All done! Please restart the application."}, lines.Take(4))
        Finally
            If Not old.HasExited Then old.Kill()
            ' Every copy that wrote its id to the log after the old one.
            For Each id As String In If(File.Exists(log), File.ReadAllLines(log), {}).Skip(1).Where(Function(line) IsNumeric(line))
                Ui.Run("kill", id)
            Next
            File.Delete(saved)
        End Try
    End Sub

    ''' <summary>
    ''' A copy of the program in a process of its own, started by its own entry point as FreeOCR.exe
    ''' starts it. When its main window shows, it writes its process id to the log; the first copy
    ''' then tries spa, then downloads fra through Download Languages, and writes the languages
    ''' listed and the messages shown.
    ''' </summary>
    Public Shared Function RunCopy(ByVal log As String, ByVal args As String()) As Integer
        Dim window As Form1 = App.Forms.Form1
        AddHandler window.Shown, Sub()
                                     Dim first As Boolean = Not File.Exists(log)
                                     File.AppendAllText(log, Diagnostics.Process.GetCurrentProcess().Id & vbLf)
                                     If Not first Then Exit Sub
                                     App.Settings.lang = 1
                                     Ui.OnDialog("Form3", Sub(dialog)
                                                              Dim download As Form3 = CType(dialog, Form3)
                                                              Ui.WaitUntil(Function() download.Label1.Text = "Found languages")
                                                              File.AppendAllText(log, String.Join(" ", download.ListBox1.Items.Cast(Of String)()) & vbLf)
                                                              download.ListBox1.SelectedItem = "spa"
                                                              File.AppendAllText(log, Ui.Answer("OK", Sub() download.KryptonButton1.PerformClick()) & vbLf)
                                                              download.ListBox1.SelectedItem = "fra"
                                                              download.KryptonButton1.PerformClick()
                                                              File.AppendAllText(log, download.KryptonLabel3.Text & vbLf)
                                                          End Sub)
                                     window.DownloadLanguagesToolStripMenuItem.PerformClick()
                                 End Sub
        GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {args})
        Return 0
    End Function
End Class
