' Stand-in for the ComponentFactory Krypton Toolkit (a commercial control library that is not
' served here): plain Windows Forms controls with only the members this program's forms use.
Imports System.ComponentModel

Namespace ComponentFactory.Krypton.Toolkit

    Public Enum LabelStyle
        NormalControl
        NormalPanel
        BoldPanel
    End Enum

    Public Enum PaletteModeManager
        Office2007Blue
    End Enum

    ''' <summary>The Values.Text of a Krypton control is the control's own Text.</summary>
    Public Class ControlValues
        Private ReadOnly owner As Control

        Public Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Property Text() As String
            Get
                Return owner.Text
            End Get
            Set(ByVal value As String)
                owner.Text = value
            End Set
        End Property
    End Class

    Public Class KryptonForm
        Inherits Form

        Public Property TextExtra() As String

        ''' <summary>
        ''' Mono's ShowDialog disables every open form, the dialog itself too when it was shown
        ''' before (a hidden form stays open), so a dialog enables itself again as it shows. Mono
        ''' enables the other forms again only when a dialog result is set, so hiding a dialog sets
        ''' Cancel, which ends the dialog as hiding does on Windows. Mono raises a drop-down item's
        ''' Click while the drop-down still holds the mouse capture, and lets it go for a dialog only,
        ''' so a form shown from that Click lets it go too, or its first press would only release it.
        ''' </summary>
        Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
            MyBase.OnVisibleChanged(e)
            If Visible AndAlso Modal Then Enabled = True
            If Visible AndAlso Not Modal Then
                Dim grab As Object() = {IntPtr.Zero, False, Rectangle.Empty}
                GetType(Control).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("GrabInfo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, grab)
                Dim holder As Control = Control.FromHandle(CType(grab(0), IntPtr))
                If holder IsNot Nothing Then holder.Capture = False
            End If
            If Not Visible AndAlso Modal AndAlso DialogResult = DialogResult.None Then DialogResult = DialogResult.Cancel
        End Sub
    End Class

    Public Class KryptonPanel
        Inherits Panel
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class KryptonButton
        Inherits Button

        Public ReadOnly Property Values() As ControlValues = New ControlValues(Me)
    End Class

    Public Class KryptonLabel
        Inherits Label

        ''' <summary>Sized to its text, as the toolkit's controls are by default.</summary>
        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property Values() As ControlValues = New ControlValues(Me)

        Private style As LabelStyle

        ''' <summary>BoldPanel draws the text bold.</summary>
        Public Property LabelStyle() As LabelStyle
            Get
                Return style
            End Get
            Set(ByVal value As LabelStyle)
                style = value
                Font = New Font(Font, If(value = LabelStyle.BoldPanel, FontStyle.Bold, FontStyle.Regular))
            End Set
        End Property
    End Class

    Public Class KryptonCheckBox
        Inherits CheckBox

        ''' <summary>Sized to its text, as the toolkit's controls are by default.</summary>
        Public Sub New()
            AutoSize = True
        End Sub

        Public ReadOnly Property Values() As ControlValues = New ControlValues(Me)

        Public Property LabelStyle() As LabelStyle
    End Class

    ''' <summary>A label drawn as a link; a click raises LinkClicked.</summary>
    Public Class KryptonLinkLabel
        Inherits Label

        Public Event LinkClicked As EventHandler

        Public Sub New()
            ForeColor = Color.Blue
            Font = New Font(Font, FontStyle.Underline)
            Cursor = Cursors.Hand
            AutoSize = True
        End Sub

        Public ReadOnly Property Values() As ControlValues = New ControlValues(Me)

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            RaiseEvent LinkClicked(Me, EventArgs.Empty)
        End Sub
    End Class

    Public Class KryptonComboBox
        Inherits ComboBox
        Implements ISupportInitialize

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Holds the palette choice; the stand-in controls draw as plain Windows Forms.</summary>
    Public Class KryptonManager
        Inherits Component

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Property GlobalPaletteMode() As PaletteModeManager
    End Class

End Namespace
