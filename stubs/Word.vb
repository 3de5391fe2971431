' Stand-in for Microsoft Word's automation object (CreateObject("Word.Application")), a host program
' that can't be had here: a plain window holding one document, with only the members Form1 uses.
Namespace Word

    Public Class Application
        Private ReadOnly window As New Form With {.Text = "Document - Word", .Size = New Size(640, 480)}
        Private ReadOnly page As New TextBox With {.Multiline = True, .Dock = DockStyle.Fill, .ScrollBars = ScrollBars.Vertical}

        Public Sub New()
            window.Controls.Add(page)
            Documents = New Documents(page)
            Selection = New Selection(page)
            ActiveWindow = New Window(window)
        End Sub

        Public ReadOnly Property Documents() As Documents
        Public ReadOnly Property Selection() As Selection
        Public ReadOnly Property ActiveWindow() As Window
        Public Property WindowState() As Integer

        Public Property Visible() As Boolean
            Get
                Return window.Visible
            End Get
            Set(ByVal value As Boolean)
                window.Visible = value
            End Set
        End Property

        Public Sub Activate()
            window.Activate()
        End Sub
    End Class

    Public Class Documents
        Private ReadOnly page As TextBox

        Friend Sub New(ByVal page As TextBox)
            Me.page = page
        End Sub

        ''' <summary>Starts a new, empty document in the window.</summary>
        Public Function Add() As Document
            page.Clear()
            Return New Document()
        End Function
    End Class

    Public Class Document
    End Class

    Public Class Selection
        Private ReadOnly page As TextBox

        Friend Sub New(ByVal page As TextBox)
            Me.page = page
        End Sub

        ''' <summary>Puts the clipboard's text into the document at the caret.</summary>
        Public Sub Paste()
            page.SelectedText = Clipboard.GetText()
        End Sub
    End Class

    Public Class Window
        Private ReadOnly form As Form

        Friend Sub New(ByVal form As Form)
            Me.form = form
        End Sub

        Public Sub Activate()
            form.Activate()
        End Sub
    End Class

End Namespace
