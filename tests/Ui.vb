Imports System.Drawing.Imaging

''' <summary>Helpers for driving the program's forms as a user does, and for making test input.</summary>
Public NotInheritable Class Ui

    ''' <summary>The main window as the program makes it (App.Forms.Form1), shown and loaded.</summary>
    Public Shared Function MainWindow() As Form1
        Dim window As Form1 = App.Forms.Form1
        If Not window.Visible Then window.Show()
        Pump()
        Return window
    End Function

    Public Shared Sub Pump(Optional ByVal milliseconds As Integer = 100)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    Public Shared Function WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30) As Boolean
        Dim until As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > until Then Return False
            Pump(20)
        Loop
        Return True
    End Function

    ''' <summary>
    ''' Runs the action on the next modal dialog of the kind that opens (Mono's DialogForm of a file
    ''' or font dialog, its MessageBoxForm, or one of the program's forms), from a timer, so that the
    ''' call that shows the dialog can return.
    ''' </summary>
    Public Shared Sub OnDialog(ByVal kind As String, ByVal action As Action(Of Form))
        Dim open As New HashSet(Of Form)(Windows.Forms.Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal))
        Dim timer As New Timer With {.Interval = 100}
        Dim seen As Date = Date.MaxValue
        AddHandler timer.Tick, Sub()
                                   Dim dialog As Form = Windows.Forms.Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f.GetType().Name = kind AndAlso Not open.Contains(f))
                                   If dialog Is Nothing Then Exit Sub
                                   ' Half a second to settle: Mono fills in a file dialog after it shows.
                                   If seen = Date.MaxValue Then seen = Date.Now
                                   If Date.Now < seen.AddMilliseconds(500) Then Exit Sub
                                   timer.Dispose()
                                   action(dialog)
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' Does what shows a message box, answers the box with the button given and returns the box's
    ''' message (Mono's message box keeps it in its field msgbox_text), or Nothing when none showed.
    ''' </summary>
    Public Shared Function Answer(ByVal button As String, ByVal showIt As Action) As String
        Dim message As String = Nothing
        OnDialog("MessageBoxForm", Sub(box)
                     message = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                     Click(box, button)
                 End Sub)
        showIt()
        Pump()
        Return message
    End Function

    Public Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Public Shared Sub Click(ByVal dialog As Form, ByVal buttonText As String)
        AllControls(dialog).OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = buttonText).PerformClick()
    End Sub

    ''' <summary>
    ''' Presses the left button with real input (xdotool) on the middle of the control, or of an area
    ''' of it such as a tool strip item's bounds, and leaves the pointer there, as a user does.
    ''' </summary>
    Public Shared Sub Press(ByVal control As Control, Optional ByVal area As Rectangle = Nothing)
        If area.IsEmpty Then area = control.ClientRectangle
        Dim middle As Point = control.PointToScreen(New Point(area.X + area.Width \ 2, area.Y + area.Height \ 2))
        Run("xdotool", "mousemove " & middle.X & " " & middle.Y & " click 1")
        Pump()
    End Sub

    ''' <summary>Types a full path into an open or save dialog and presses its Open or Save button.</summary>
    Public Shared Sub ChooseFile(ByVal dialog As Form, ByVal fileName As String)
        AllControls(dialog).First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
        Click(dialog, If(AllControls(dialog).OfType(Of Button)().Any(Function(b) b.Text.Replace("&", "") = "Save"), "Save", "Open"))
    End Sub

    ''' <summary>A fresh folder for one test's files.</summary>
    Public Shared Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "freeocr-tests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    ''' <summary>A white page with the text in large black letters, saved as PNG.</summary>
    Public Shared Function MakePage(ByVal fileName As String, ByVal text As String, Optional ByVal width As Integer = 1600, Optional ByVal height As Integer = 300) As String
        Using page As New Bitmap(width, height), g As Graphics = Graphics.FromImage(page), font As New Font("DejaVu Sans", 40)
            g.Clear(Color.White)
            g.DrawString(text, font, Brushes.Black, 40, 60)
            page.Save(fileName, ImageFormat.Png)
        End Using
        Return fileName
    End Function

    ''' <summary>Joins page images into one multi-page TIFF with ImageMagick.</summary>
    Public Shared Function MakeTiff(ByVal fileName As String, ByVal ParamArray pages As String()) As String
        Run("convert", String.Join(" ", pages.Select(Function(p) """" & p & """")) & " """ & fileName & """")
        Return fileName
    End Function

    Public Shared Function Run(ByVal program As String, ByVal arguments As String) As String
        Dim info As New ProcessStartInfo(program, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using started As Diagnostics.Process = Diagnostics.Process.Start(info)
            Dim output As String = started.StandardOutput.ReadToEnd()
            started.WaitForExit()
            Return output
        End Using
    End Function

    ''' <summary>
    ''' Points xdg-open at a desktop with no applications, whose BROWSER command writes what it is
    ''' handed to the returned file, one name a line.
    ''' </summary>
    Public Shared Function CatchDesktop() As String
        Dim folder As String = NewFolder()
        Dim opened As String = Path.Combine(folder, "opened.txt")
        Dim browser As String = Path.Combine(folder, "browser.sh")
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
        Run("chmod", "+x """ & browser & """")
        For Each name As String In {"XDG_DATA_DIRS", "XDG_CONFIG_HOME", "XDG_CONFIG_DIRS"}
            Environment.SetEnvironmentVariable(name, folder)
        Next
        Environment.SetEnvironmentVariable("MAILCAPS", "/dev/null")
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Return opened
    End Function

    ''' <summary>The first line written to the file within a few seconds, or Nothing.</summary>
    Public Shared Function FirstLine(ByVal fileName As String) As String
        WaitUntil(Function() File.Exists(fileName) AndAlso File.ReadAllText(fileName).Contains(vbLf), 20)
        Return If(File.Exists(fileName), File.ReadAllLines(fileName).FirstOrDefault(), Nothing)
    End Function

    ''' <summary>
    ''' Serves the folder with the stand-in web server on a free port of this machine and points the
    ''' program's web requests at it through the http_proxy setting (read at the first request).
    ''' </summary>
    Public Shared Function ServeSite(ByVal root As String) As WebServer.SiteServer
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim site As New WebServer.SiteServer(root, port)
        site.Start()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & port & "/")
        Return site
    End Function

    ''' <summary>Writes a file of a test-made site: root/host/path.</summary>
    Public Shared Sub SiteFile(ByVal root As String, ByVal address As String, ByVal content As String)
        Dim local As String = Path.Combine(root, address.Replace("/"c, Path.DirectorySeparatorChar))
        Directory.CreateDirectory(Path.GetDirectoryName(local))
        File.WriteAllText(local, content)
    End Sub

    ''' <summary>Opens an image through the toolbar's Open Image/PDF and its file dialog.</summary>
    Public Shared Sub OpenImage(ByVal window As Form1, ByVal fileName As String)
        OnDialog("DialogForm", Sub(dialog) ChooseFile(dialog, fileName))
        window.OpenToolStripButton.PerformClick()
        Pump()
    End Sub

    ''' <summary>Drags with the left button over the picture, between two of its pixels.</summary>
    Public Shared Sub Drag(ByVal window As Form1, ByVal fromPixel As Point, ByVal toPixel As Point)
        Dim corner As Point = window.En1.PointToScreen(Point.Empty)
        Dim scale As Double = window.En1.Zoom / 100
        Dim screen As Func(Of Point, String) = Function(p) (corner.X + CInt(p.X * scale)) & " " & (corner.Y + CInt(p.Y * scale))
        Run("xdotool", "mousemove " & screen(fromPixel) & " mousedown 1 mousemove " & screen(New Point((fromPixel.X + toPixel.X) \ 2, (fromPixel.Y + toPixel.Y) \ 2)) & " mousemove " & screen(toPixel) & " mouseup 1")
        WaitUntil(Function() window.En1.Selected, 5)
    End Sub

    ''' <summary>The displayed bitmap, read back through the picture control's BMP writer.</summary>
    Public Shared Function Shown(ByVal window As Form1) As Bitmap
        Dim copy As String = Path.Combine(NewFolder(), "shown.bmp")
        window.En1.SetIOProperty("BITSPERPIXEL", 24)
        window.En1.SaveToFileBMP(copy)
        Return New Bitmap(copy)
    End Function
End Class
