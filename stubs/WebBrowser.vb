' Stand-in for the web browser control (System.Windows.Forms.WebBrowser) on the About form: Mono on
' Debian has no browser engine for it, so it renders nothing and never completes a page. A browser
' engine is not rebuilt; this plain control fetches the page with WebClient, keeps its HTML and
' shows its text, with only the members the form uses.
Imports System.Net
Imports System.Text.RegularExpressions

Namespace TextBrowser

    Public Class WebBrowser
        Inherits Control

        Public Event DocumentCompleted As WebBrowserDocumentCompletedEventHandler

        Private address As Uri
        Private html As String = String.Empty

        ''' <summary>Setting the address starts loading the page once the control has a window.</summary>
        Public Property Url() As Uri
            Get
                Return address
            End Get
            Set(ByVal value As Uri)
                address = value
                If IsHandleCreated Then Navigate()
            End Set
        End Property

        ''' <summary>The page's raw HTML.</summary>
        Public ReadOnly Property DocumentText() As String
            Get
                Return html
            End Get
        End Property

        Public ReadOnly Property Document() As PageDocument
            Get
                Return New PageDocument(html)
            End Get
        End Property

        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            If address IsNot Nothing Then Navigate()
        End Sub

        Private Sub Navigate()
            Dim target As Uri = address
            Threading.Tasks.Task.Run(Function() New WebClient().DownloadString(target)).ContinueWith(
                Sub(download) BeginInvoke(New Action(Sub() Loaded(target, download))))
        End Sub

        Private Sub Loaded(ByVal target As Uri, ByVal download As Threading.Tasks.Task(Of String))
            If download.IsFaulted OrElse target IsNot address Then Exit Sub
            html = download.Result
            Invalidate()
            RaiseEvent DocumentCompleted(Me, New WebBrowserDocumentCompletedEventArgs(target))
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Document.Body.InnerText, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
        End Sub
    End Class

    Public Class PageDocument
        Public Sub New(ByVal html As String)
            Body = New PageBody(html)
        End Sub

        Public ReadOnly Property Body() As PageBody
    End Class

    Public Class PageBody
        Private ReadOnly html As String

        Public Sub New(ByVal html As String)
            Me.html = html
        End Sub

        ''' <summary>The page's text: scripts, styles and tags dropped, entities decoded, blank lines removed.</summary>
        Public ReadOnly Property InnerText() As String
            Get
                Dim text As String = Regex.Replace(html, "<(script|style|head)\b.*?</\1>", String.Empty, RegexOptions.IgnoreCase Or RegexOptions.Singleline)
                text = Regex.Replace(text, "<br\s*/?>|</p>|</div>|</h\d>|</li>", vbLf, RegexOptions.IgnoreCase)
                text = WebUtility.HtmlDecode(Regex.Replace(text, "<[^>]*>", String.Empty))
                Return String.Join(vbCrLf, text.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).Select(Function(line) line.Trim()).Where(Function(line) line.Length > 0))
            End Get
        End Property
    End Class

End Namespace
