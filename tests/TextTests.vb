''' <summary>The text pane's tools and its font.</summary>
Public Class TextTests
    Private ReadOnly folder As String = Ui.NewFolder()

    Public Sub SaveCopyClearAndRemoveLineBreaks()
        Dim window As Form1 = Ui.MainWindow()
        window.TextBox1.Text = "Größe" & vbCrLf & "line two"
        Dim saved As String = Path.Combine(folder, "text.txt")
        Ui.OnDialog("DialogForm", Sub(dialog) Ui.ChooseFile(dialog, saved))
        window.SaveTextToolStripMenuItem1.PerformClick()
        Dim written As Byte() = File.ReadAllBytes(saved)
        ' The saved file starts with the UTF-8 byte order mark, holds ö and ß as two bytes each,
        ' and ends with one extra line ending after the text.
        Assert.Equal(New Byte() {&HEF, &HBB, &HBF}.Concat(Text.Encoding.UTF8.GetBytes("Größe" & vbCrLf & "line two" & Environment.NewLine)), written)
        ' Cancel on the next Save Text leaves the file as it was.
        window.TextBox1.AppendText(" more")
        Ui.OnDialog("DialogForm", Sub(dialog) Ui.Click(dialog, "Cancel"))
        window.SaveTextToolStripMenuItem1.PerformClick()
        Assert.Equal(written, File.ReadAllBytes(saved))
        window.TextBox1.Text = "Größe" & vbCrLf & "line two"
        window.CopyTextToClipboardToolStripMenuItem.PerformClick()
        Assert.Equal("Größe" & vbCrLf & "line two", Clipboard.GetText())
        window.RemoveLineBreaksToolStripMenuItem.PerformClick()
        ' The CR LF pair becomes two spaces.
        Assert.Equal("Größe  line two", window.TextBox1.Text)
        window.ClearTextWindowToolStripMenuItem.PerformClick()
        Assert.Equal(String.Empty, window.TextBox1.Text)
        ' An empty pane copies nothing: the clipboard keeps its text.
        window.CopyToolStripButton1.PerformClick()
        Assert.Equal("Größe" & vbCrLf & "line two", Clipboard.GetText())
    End Sub

    Public Sub SendTextToWordShowsTheTextInAWordWindow()
        Dim window As Form1 = Ui.MainWindow()
        window.TextBox1.Text = "first" & vbCrLf & "second"
        window.ToolStripButton3.PerformClick()
        ' Pump lets the new window show before the open forms are searched for the one with that
        ' title.
        Ui.Pump()
        Dim word As Form = Windows.Forms.Application.OpenForms.Cast(Of Form)().Single(Function(f) f.Text = "Document - Word")
        Assert.True(word.Visible)
        ' The text arrives with its CR LF pairs as single line feeds.
        Assert.Equal("first" & vbLf & "second", word.Controls.OfType(Of TextBox)().Single().Text)
    End Sub

    ''' <summary>Settings > Change Font: the family picked in the dialog's list by a real click, then the button; the pane is drawn again.</summary>
    Private Shared Sub ChooseFont(ByVal window As Form1, ByVal family As String, ByVal button As String)
        Ui.OnDialog("DialogForm", Sub(dialog)
                                      ' The dialog's first list that holds the family exactly is
                                      ' the family list; the press lands on that item's rectangle
                                      ' as a user's click would.
                                      Dim list As ListBox = Ui.AllControls(dialog).OfType(Of ListBox)().First(Function(l) l.FindStringExact(family) >= 0)
                                      Ui.Press(list, list.GetItemRectangle(list.FindStringExact(family)))
                                      Ui.Click(dialog, button)
                                  End Sub)
        window.ChangeFontToolStripMenuItem.PerformClick()
        ' Refresh forces the pane to draw now, so drawing with the chosen font happens inside the
        ' call.
        window.TextBox1.Refresh()
    End Sub

    Public Sub ChangeFontCancelKeepsItResetRestoresTheDefault()
        Dim window As Form1 = Ui.MainWindow()
        Dim before As Font = window.TextBox1.Font
        Ui.OnDialog("DialogForm", Sub(dialog) Ui.Click(dialog, "Cancel"))
        window.ChangeFontToolStripMenuItem.PerformClick()
        ' Same instance: Cancel does not even replace the font object.
        Assert.Same(before, window.TextBox1.Font)
        Ui.OnDialog("DialogForm", Sub(dialog)
                                      ' The dialog's font is set directly before OK; the dialog is
                                      ' opened from the toolbar button this time.
                                      ProgramSettings.fontdialog.Font = New Font("DejaVu Serif", 14)
                                      Ui.Click(dialog, "OK")
                                  End Sub)
        window.ToolStripButton18.PerformClick()
        ' The chosen font reaches both the main pane and the post-processing form's box.
        For Each box As TextBox In {window.TextBox1, App.Forms.Form4.TextBox1}
            Assert.Equal("DejaVu Serif", box.Font.Name)
            Assert.Equal(14.0F, box.Font.Size)
        Next
        ' Another family picked in the dialog, then Cancel: the pane still draws with its font.
        ChooseFont(window, "DejaVu Sans", "Cancel")
        Assert.Equal("DejaVu Serif", window.TextBox1.Font.Name)
        ChooseFont(window, "DejaVu Sans Mono", "OK")
        Assert.Equal("DejaVu Sans Mono", App.Forms.Form4.TextBox1.Font.Name)
        ' The font is kept across runs: Exit saves it.
        window.ExitToolStripMenuItem.PerformClick()
        ' Reload rereads what Exit saved; the new main window then takes the font from the
        ' settings.
        App.Settings.Reload()
        Assert.Equal("DejaVu Sans Mono", App.Settings.fontused.Name)
        window = Ui.MainWindow()
        Assert.Equal("DejaVu Sans Mono", window.TextBox1.Font.Name)
        window.ResetFontToDefaultToolStripMenuItem.PerformClick()
        ' Reset puts deffont in both boxes and in the saved setting.
        Assert.Equal(App.Settings.deffont, window.TextBox1.Font)
        Assert.Equal(App.Settings.deffont, App.Forms.Form4.TextBox1.Font)
        Assert.Equal(App.Settings.deffont, App.Settings.fontused)
    End Sub
End Class
