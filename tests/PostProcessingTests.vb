''' <summary>Text Post Processing, its rules file and its option.</summary>
Public Class PostProcessingTests
    Private ReadOnly rulesFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "resource.txt")

    Public Sub OkSavesTheRulesResetReloadsThemAndSoDoesTheNextStart()
        ' A directory at the rules file's path makes the save fail; deleting any earlier file
        ' first lets the directory be created.
        File.Delete(rulesFile)
        ' A rules file that can't be written: OK says so and keeps the form open with the edits.
        Directory.CreateDirectory(rulesFile)
        Dim failure As String = Nothing, keptOpen As Boolean = False
        Dim window As Form1 = Ui.MainWindow()
        ' The first OK is answered through Answer, which captures the error box's message; the
        ' directory is then removed so the second OK can write the file and close the form.
        Ui.OnDialog("Form4", Sub(dialog)
                                 App.Forms.Form4.TextBox1.Text = "teh = the"
                                 App.Forms.Form4.CheckBox1.Checked = True
                                 failure = Ui.Answer("OK", Sub() Ui.Click(dialog, "OK"))
                                 keptOpen = dialog.Visible AndAlso App.Forms.Form4.TextBox1.Text = "teh = the"
                                 Directory.Delete(rulesFile)
                                 Ui.Click(dialog, "OK")
                             End Sub)
        window.TextPostProcessingToolStripMenuItem.PerformClick()
        Assert.Contains("resource.txt", failure)
        Assert.True(keptOpen)
        ' The form writes the box's text followed by one line ending.
        Assert.Equal("teh = the" & Environment.NewLine, File.ReadAllText(rulesFile))
        Assert.True(App.Settings.PostCleanup)
        Ui.OnDialog("Form4", Sub(dialog)
                                 App.Forms.Form4.TextBox1.Text = "unsaved = edit"
                                 ' Reset throws away the unsaved edit and reloads the text from
                                 ' the rules file.
                                 Ui.Click(dialog, "Reset")
                             End Sub)
        window.TextPostProcessingToolStripMenuItem.PerformClick()
        Assert.Equal("teh = the" & Environment.NewLine, App.Forms.Form4.TextBox1.Text)
        ' The next start: settings saved on exit, and the forms made anew.
        window.ExitToolStripMenuItem.PerformClick()
        ' Disposing the form makes App.Forms build a new one, and Reload reads back what Exit
        ' saved, so the next main window loads both as a new start would.
        App.Forms.Form4.Dispose()
        App.Settings.Reload()
        Ui.MainWindow()
        Assert.Equal("teh = the" & Environment.NewLine, App.Forms.Form4.TextBox1.Text)
        Assert.True(App.Forms.Form4.CheckBox1.Checked)
    End Sub

    Public Sub TheLinkAppliesTheRulesToTheTextAtOnce()
        Dim window As Form1 = Ui.MainWindow()
        window.TextBox1.Text = "teh cat"
        Ui.OnDialog("Form4", Sub(dialog)
                                 App.Forms.Form4.TextBox1.Text = "teh = the"
                                 Ui.Press(App.Forms.Form4.KryptonLinkLabel1)
                             End Sub)
        window.TextPostProcessingToolStripMenuItem.PerformClick()
        Assert.Equal("the cat", window.TextBox1.Text)
    End Sub

    Public Sub RulesApplyInOrderCaseSensitiveAndOnlyWithASpaceBeforeTheEqualsSign()
        Dim window As Form1 = Ui.MainWindow()
        window.TextBox1.Text = "teh Cat cat a=b x"
        ' Traced: teh becomes the, which the later rule turns into THE; cat becomes dog but Cat
        ' stays; the blank line, the line without an equals sign and a=b (no space before =) are
        ' ignored; x = replaces x with nothing, leaving the trailing space.
        App.Forms.Form4.TextBox1.Text = String.Join(vbCrLf, "teh = the", "", "no rule here", "a=b", "  cat = dog  ", "the = THE", "x =")
        App.Forms.Form4.PostProc()
        Assert.Equal("THE Cat dog a=b ", window.TextBox1.Text)
    End Sub
End Class
