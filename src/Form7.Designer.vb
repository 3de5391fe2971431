<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form7
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form7))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonButton3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.combo4 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.combo1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Check1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.combo3 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.combo2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.WTwain1 = New AxDYNAMICWEBTWAINCTRLLib.AxDynamicWebTwain
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.combo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.combo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WTwain1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton3)
        Me.KryptonPanel.Controls.Add(Me.combo4)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPanel.Controls.Add(Me.combo1)
        Me.KryptonPanel.Controls.Add(Me.Check1)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton2)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.combo3)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel.Controls.Add(Me.combo2)
        Me.KryptonPanel.Controls.Add(Me.WTwain1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(438, 291)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.AutoSize = False
        Me.KryptonLabel5.Location = New System.Drawing.Point(35, 12)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(368, 20)
        Me.KryptonLabel5.TabIndex = 13
        Me.KryptonLabel5.Values.Text = "Scanner Source:"
        '
        'KryptonButton3
        '
        Me.KryptonButton3.Location = New System.Drawing.Point(35, 38)
        Me.KryptonButton3.Name = "KryptonButton3"
        Me.KryptonButton3.Size = New System.Drawing.Size(159, 25)
        Me.KryptonButton3.TabIndex = 12
        Me.KryptonButton3.Values.Text = "Change Source"
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.DropDownWidth = 159
        Me.combo4.Items.AddRange(New Object() {"Auto Detect", "Feeder", "Duplex"})
        Me.combo4.Location = New System.Drawing.Point(244, 108)
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(159, 21)
        Me.combo4.TabIndex = 11
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(241, 82)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(82, 20)
        Me.KryptonLabel4.TabIndex = 10
        Me.KryptonLabel4.Values.Text = "Scanner Type:"
        '
        'combo1
        '
        Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo1.DropDownWidth = 225
        Me.combo1.Location = New System.Drawing.Point(341, 550)
        Me.combo1.Name = "combo1"
        Me.combo1.Size = New System.Drawing.Size(225, 21)
        Me.combo1.TabIndex = 9
        '
        'Check1
        '
        Me.Check1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.Check1.Location = New System.Drawing.Point(244, 176)
        Me.Check1.Name = "Check1"
        Me.Check1.Size = New System.Drawing.Size(168, 20)
        Me.Check1.TabIndex = 8
        Me.Check1.Text = "Use Scanner's Dialog Box"
        Me.Check1.Values.Text = "Use Scanner's Dialog Box"
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(35, 233)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(112, 30)
        Me.KryptonButton2.TabIndex = 6
        Me.KryptonButton2.Values.Text = "Cancel"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(287, 233)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(116, 30)
        Me.KryptonButton1.TabIndex = 5
        Me.KryptonButton1.Values.Text = "Quick Scan"
        '
        'combo3
        '
        Me.combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo3.DropDownWidth = 159
        Me.combo3.Items.AddRange(New Object() {"A4", "Letter", "Legal"})
        Me.combo3.Location = New System.Drawing.Point(35, 175)
        Me.combo3.Name = "combo3"
        Me.combo3.Size = New System.Drawing.Size(159, 21)
        Me.combo3.TabIndex = 4
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(32, 149)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(62, 20)
        Me.KryptonLabel2.TabIndex = 3
        Me.KryptonLabel2.Values.Text = "Paper Size:"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(32, 82)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel1.TabIndex = 2
        Me.KryptonLabel1.Values.Text = "Color Depth:"
        '
        'combo2
        '
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.DropDownWidth = 159
        Me.combo2.Items.AddRange(New Object() {"Black and White", "Gray Scale", "Color"})
        Me.combo2.Location = New System.Drawing.Point(35, 108)
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(159, 21)
        Me.combo2.TabIndex = 1
        '
        'WTwain1
        '
        Me.WTwain1.Enabled = True
        Me.WTwain1.Location = New System.Drawing.Point(819, 339)
        Me.WTwain1.Name = "WTwain1"
        Me.WTwain1.OcxState = CType(resources.GetObject("WTwain1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.WTwain1.Size = New System.Drawing.Size(288, 363)
        Me.WTwain1.TabIndex = 0
        '
        'KryptonManager
        '
        Me.KryptonManager.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
        '
        'Form7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 291)
        Me.ControlBox = False
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Form7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scanner Settings"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.combo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.combo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WTwain1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents combo3 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents combo2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents WTwain1 As AxDYNAMICWEBTWAINCTRLLib.AxDynamicWebTwain
    Friend WithEvents Check1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents combo4 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents combo1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents KryptonButton3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
End Class
