''' <summary>Clicking Update Available, which closes the program on Yes.</summary>
Public Class UpdateDownloadTests

    Public Sub YesHandsTheDownloadPageToTheDesktopAndClosesTheProgram()
        Dim opened As String = Ui.CatchDesktop()
        Dim root As String = Ui.NewFolder()
        ' The served file holds a version one above IntVersion, so the check treats it as newer
        ' and shows UpdateButton.
        Ui.SiteFile(root, "www.ocrsite.example/newversion.txt", App.Settings.IntVersion + 1 & vbLf)
        Ui.ServeSite(root)
        App.Settings.lang = 0
        App.Settings.Save()
        Dim window As Form1 = Ui.MainWindow()
        Assert.True(Ui.WaitUntil(Function() window.UpdateButton.Visible, 15))
        Assert.Equal("A newer version is available. Close the program and download it now?", Ui.Answer("No", Sub() window.UpdateButton.PerformClick()))
        Assert.False(window.IsDisposed)
        ' lang is changed here but not saved. The Reload below expects 1, which checks that
        ' answering Yes saves the settings as the window closes.
        App.Settings.lang = 1
        Ui.Answer("Yes", Sub() window.UpdateButton.PerformClick())
        Assert.Equal("http://www.ocrsite.example/download.htm", Ui.FirstLine(opened))
        Assert.True(window.IsDisposed)
        App.Settings.Reload()
        Assert.Equal(1, App.Settings.lang)
    End Sub
End Class
