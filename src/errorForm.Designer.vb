<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class errorForm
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(errorForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonButton2 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.errorDescriptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.errorDetailBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonButton2)
        Me.KryptonPanel.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonPanel.Controls.Add(Me.errorDescriptionLabel)
        Me.KryptonPanel.Controls.Add(Me.errorDetailBox)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(463, 312)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonButton2
        '
        Me.KryptonButton2.Location = New System.Drawing.Point(24, 275)
        Me.KryptonButton2.Name = "KryptonButton2"
        Me.KryptonButton2.Size = New System.Drawing.Size(244, 25)
        Me.KryptonButton2.TabIndex = 5
        Me.KryptonButton2.Values.Text = "Αποστολή σφάλματος στην Elrorix"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Location = New System.Drawing.Point(315, 275)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(125, 25)
        Me.KryptonButton1.TabIndex = 4
        Me.KryptonButton1.Values.Text = "Κλείσιμο"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.ItalicPanel
        Me.KryptonLabel2.Location = New System.Drawing.Point(12, 91)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(141, 20)
        Me.KryptonLabel2.TabIndex = 3
        Me.KryptonLabel2.Values.Text = "Τεχνικές Λεπτομέριες:"
        '
        'errorDescriptionLabel
        '
        Me.errorDescriptionLabel.Location = New System.Drawing.Point(12, 12)
        Me.errorDescriptionLabel.Name = "errorDescriptionLabel"
        Me.errorDescriptionLabel.Size = New System.Drawing.Size(66, 62)
        Me.errorDescriptionLabel.TabIndex = 2
        Me.errorDescriptionLabel.Values.Image = CType(resources.GetObject("errorDescriptionLabel.Values.Image"), System.Drawing.Image)
        Me.errorDescriptionLabel.Values.Text = ""
        '
        'errorDetailBox
        '
        Me.errorDetailBox.Location = New System.Drawing.Point(12, 117)
        Me.errorDetailBox.Multiline = True
        Me.errorDetailBox.Name = "errorDetailBox"
        Me.errorDetailBox.ReadOnly = True
        Me.errorDetailBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.errorDetailBox.Size = New System.Drawing.Size(439, 150)
        Me.errorDetailBox.StateCommon.Back.Color1 = System.Drawing.Color.Gainsboro
        Me.errorDetailBox.TabIndex = 0
        '
        'errorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(463, 312)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "errorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Σφάλμα προγράμματος"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents errorDetailBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents errorDescriptionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonButton2 As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
