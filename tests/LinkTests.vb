''' <summary>What the program hands to the desktop (through xdg-open to BROWSER).</summary>
Public Class LinkTests

    Public Sub OnlineHelpHandsItsAddressToTheDesktop()
        ' The first line of the file named by opened is what was handed to the desktop.
        Dim opened As String = Ui.CatchDesktop()
        Ui.MainWindow().ToolStripButton14.PerformClick()
        Assert.Equal("http://www.ocrsite.example/help.htm", Ui.FirstLine(opened))
    End Sub

    Public Sub OpenLanguageFolderHandsTheFolderOverWithTheMachinesSeparators()
        Dim opened As String = Ui.CatchDesktop()
        Ui.MainWindow().OpenLanguageFolderToolStripMenuItem.PerformClick()
        ' The folder is expected with a trailing "/", its backslashes turned into the machine's
        ' separator.
        Assert.Equal(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions") & "/", Ui.FirstLine(opened))
    End Sub

    Public Sub OpenTextInEditorWritesTheTextAndHandsTheFileOver()
        Dim opened As String = Ui.CatchDesktop()
        Dim window As Form1 = Ui.MainWindow()
        window.TextBox1.Text = "Größe"
        window.ToolStripButton20.PerformClick()
        Dim written As String = Path.Combine(Path.GetTempPath(), "FreeOCRText.txt")
        Assert.Equal(written, Ui.FirstLine(opened))
        ' The editor file in the temp folder must hold the text read back as UTF-8, so "Größe"
        ' keeps its non-ASCII letters, followed by a newline.
        Assert.Equal("Größe" & Environment.NewLine, File.ReadAllText(written, Text.Encoding.UTF8))
    End Sub
End Class
