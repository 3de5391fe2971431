''' <summary>The start, and Exit.</summary>
Public Class StartTests

    Public Sub StartShowsTheSplashThenTheMainWindow()
        Dim seen As New List(Of String)
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FreeOCR.exe")
        Using program As Diagnostics.Process = Diagnostics.Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Try
                ' Polls for visible windows whose title matches exactly, recording each the first
                ' time it is seen, until the main window shows or 90 seconds pass; the program is
                ' killed either way.
                Ui.WaitUntil(Function()
                                 For Each title As String In {"SplashScreen1", "Welcome"}
                                     If Not seen.Contains(title) AndAlso Ui.Run("xdotool", "search --onlyvisible --name ^" & title & "$").Trim() <> String.Empty Then seen.Add(title)
                                 Next
                                 Return seen.Contains("Welcome")
                             End Function, 90)
            Finally
                program.Kill()
            End Try
        End Using
        ' The order shows the splash came first; a splash that closed between two polls would be
        ' missing from the list.
        Assert.Equal({"SplashScreen1", "Welcome"}, seen)
    End Sub

    Public Sub LoadListsTheLanguageFilesAndRestoresTheSavedChoices()
        Dim deu As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "otheroptions", "deu.dat")
        ' An empty deu.dat in otheroptions is enough to list deu after English; lang 1 selects it,
        ' and the file is deleted in Finally so later tests don't see it.
        File.WriteAllText(deu, String.Empty)
        Try
            App.Settings.lang = 1
            App.Settings.fontused = New Font("DejaVu Serif", 15)
            Dim window As Form1 = Ui.MainWindow()
            Assert.Equal({"English", "deu"}, window.combo1.Items.Cast(Of String)())
            Assert.Equal("deu", window.combo1.Text)
            Assert.Equal("DejaVu Serif", window.TextBox1.Font.Name)
            Assert.Equal(15.0F, window.TextBox1.Font.Size)
            Assert.Equal(425, window.En1.BitmapWidth)
            ' The status bar reports the same width the picture holds.
            Assert.Equal("Width :  425 Height :  550", window.statuslabel.Text)
            ' The post-processing form is made and loaded, but not shown.
            Assert.True(App.Forms.Form4.IsHandleCreated)
            Assert.False(App.Forms.Form4.Visible)
        Finally
            File.Delete(deu)
        End Try
    End Sub

    Public Sub ExitSavesTheSettingsAndFadesTheWindow()
        ' Saved as 0, changed to 1 only in memory, then reset to 0 before Reload: reading back 1
        ' shows that Exit wrote the settings.
        App.Settings.lang = 0
        App.Settings.Save()
        Dim window As Form1 = Ui.MainWindow()
        App.Settings.lang = 1
        window.ExitToolStripMenuItem.PerformClick()
        Assert.True(window.IsDisposed)
        Assert.True(window.Opacity < 0.1)
        App.Settings.lang = 0
        App.Settings.Reload()
        Assert.Equal(1, App.Settings.lang)
    End Sub

    Public Sub ReadALanguageKeepsEachNewCodeOnceAndLeavesOutEng()
        Array.Clear(ProgramSettings.langlist, 0, ProgramSettings.langlist.Length)
        ProgramSettings.langcount = 0
        ' eng is left out and the second deu is skipped, leaving deu and fra in the order met.
        For Each code As String In {"deu", "eng", "fra", "deu"}
            ProgramSettings.ReadALanguage(code)
        Next
        Assert.Equal(2, ProgramSettings.langcount)
        Assert.Equal({"deu", "fra"}, ProgramSettings.langlist.Take(2))
    End Sub
End Class
