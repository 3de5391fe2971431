''' <summary>The program's sites, served by the stand-in server: the update check, About, and Form3 without a connection.</summary>
Public Class WebTests
    ''' <summary>
    ''' Every test writes its site files into this one folder.
    ''' </summary>
    Private Shared ReadOnly root As String = Ui.NewFolder()
    Private Shared site As WebServer.SiteServer

    ''' <summary>
    ''' Writes the given version, then runs the Thread1 check directly instead of waiting for its
    ''' timed start. It blocks until the check completes and reports whether the check showed
    ''' UpdateButton.
    ''' </summary>
    Private Function CheckFinds(ByVal version As String) As Boolean
        Ui.SiteFile(root, "www.ocrsite.example/newversion.txt", version & vbLf)
        Dim window As Form1 = Ui.MainWindow()
        ' The button is hidden first, so True can only come from this run.
        window.UpdateButton.Visible = False
        Dim done As Boolean = False
        ' The handler is attached before RunWorkerAsync so the completion cannot be missed.
        AddHandler window.Thread1.RunWorkerCompleted, Sub() done = True
        window.Thread1.RunWorkerAsync()
        Ui.WaitUntil(Function() done)
        Return window.UpdateButton.Visible
    End Function

    Public Sub TheUpdateCheckFiveSecondsAfterStartShowsUpdateAvailable()
        site = Ui.ServeSite(root)
        Ui.SiteFile(root, "www.ocrsite.example/newversion.txt", App.Settings.IntVersion + 1 & vbLf)
        Dim window As Form1 = Ui.MainWindow()
        ' Still hidden after 4000 ms but visible within 10 more seconds, so the check happens
        ' after start, not at it.
        Ui.Pump(4000)
        Assert.False(window.UpdateButton.Visible)
        Assert.True(Ui.WaitUntil(Function() window.UpdateButton.Visible, 10))
    End Sub

    Public Sub AboutShowsThePagesTextThenItsHtml()
        Dim html As String = "<html><head><title>T</title></head><body><h1>About us</h1><p>Free &amp; simple</p></body></html>"
        Ui.SiteFile(root, "www.testpage.example/index.html", html)
        Dim text As String = Nothing
        Ui.OnDialog("Form5", Sub(dialog)
                                 ' TextBox1 starts empty, so the handler waits for it to fill.
                                 ' That first text is the page with its tags dropped and &amp;
                                 ' decoded, and Button1 then switches it to the raw HTML.
                                 Ui.WaitUntil(Function() App.Forms.Form5.TextBox1.Text <> String.Empty, 10)
                                 text = App.Forms.Form5.TextBox1.Text
                                 App.Forms.Form5.Button1.PerformClick()
                                 dialog.Close()
                             End Sub)
        Ui.MainWindow().AboutFreeToolStripMenuItem.PerformClick()
        Assert.Equal("About us" & vbCrLf & "Free & simple", text)
        Assert.Equal(html, App.Forms.Form5.TextBox1.Text)
    End Sub
    Public Sub TheButtonStaysHiddenForTheSameOrAnOlderVersionOrNoSite()
        Assert.False(CheckFinds(App.Settings.IntVersion.ToString()))
        Assert.False(CheckFinds((App.Settings.IntVersion - 1).ToString()))
        Assert.True(CheckFinds((App.Settings.IntVersion + 1).ToString()))
        ' With the server stopped, the same newer version no longer shows the button, so an
        ' unreachable site counts as no update.
        site.Stop()
        Assert.False(CheckFinds((App.Settings.IntVersion + 1).ToString()))
    End Sub

    Public Sub DownloadLanguagesSaysSoWhenTheSiteCantBeReached()
        ' Closes the form once the message has been answered and the Shown handler has ended.
        Dim closer As New Timer With {.Interval = 100}
        Dim boxSeen As Boolean = False
        AddHandler closer.Tick, Sub()
                                    ' The message box is found by its form's type name among the
                                    ' open forms.
                                    Dim boxOpen As Boolean = Windows.Forms.Application.OpenForms.Cast(Of Form)().Any(Function(f) f.GetType().Name = "MessageBoxForm")
                                    boxSeen = boxSeen OrElse boxOpen
                                    ' The tick does nothing until a box has been seen and has
                                    ' since closed.
                                    If Not boxSeen OrElse boxOpen Then Exit Sub
                                    closer.Dispose()
                                    App.Forms.Form3.Close()
                                End Sub
        closer.Start()
        Assert.Equal("Could not connect to the internet.", Ui.Answer("OK", Sub() App.Forms.Form3.ShowDialog()))
        ' The label keeps its reading text after the connection fails.
        Assert.Equal("Reading internet...", App.Forms.Form3.Label1.Text)
    End Sub
End Class
