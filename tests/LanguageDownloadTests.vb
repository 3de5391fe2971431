''' <summary>Job 18: Download Languages (Form3), which restarts the program when done.</summary>
Public Class LanguageDownloadTests

    Public Sub TheChosenLanguageIsSavedInTheLanguageFolderAndTheProgramRestarts()
        Dim root As String = Ui.NewFolder()
        Ui.SiteFile(root, "www.quickpdflibrary.com/ocr-lang/fra.zip", "fra data")
        Ui.SiteFile(root, "www.quickpdflibrary.com/ocr-lang/ita.zip", "ita data")
        Ui.ServeSite(root)
        Dim restarted As String = Path.Combine(Ui.NewFolder(), "restarted.txt")
        Environment.SetEnvironmentVariable(Runner.RestartMarker, restarted)
        Dim saved As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "fra.zip")
        Dim download As Form3 = Nothing
        Dim listed As String() = Nothing
        Try
            Ui.OnDialog("Form3", Sub(dialog)
                                     download = CType(dialog, Form3)
                                     Ui.WaitUntil(Function() download.Label1.Text = "Found languages")
                                     listed = download.ListBox1.Items.Cast(Of String)().ToArray()
                                     download.ListBox1.SelectedItem = "fra"
                                     download.KryptonButton1.PerformClick()
                                 End Sub)
            Ui.MainWindow().DownloadLanguagesToolStripMenuItem.PerformClick()
            Assert.Equal({"fra", "ita"}, listed)
            Assert.Equal("All done! Please restart the application.", download.KryptonLabel3.Text)
            Assert.Equal("fra data", File.ReadAllText(saved))
            Assert.True(Ui.WaitUntil(Function() File.Exists(restarted), 20))
        Finally
            File.Delete(saved)
        End Try
    End Sub
End Class
