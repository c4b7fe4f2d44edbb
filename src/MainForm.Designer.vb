<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class mainForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(mainForm))
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Docking.KryptonDockableNavigator
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.VersionLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ConnectionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ΣτοιχείαΕταιρείαςToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemesMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.Office2007BlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Office2007BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Office2007SilverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Office2010BlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Office2010BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Office2010SilverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ProfessionalOffice2003ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProfessionalSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.SparkleBlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SparkleOrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SparklePurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaptureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ΒοήθειαToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ΕνημέρωσηΕφαρμογήςToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AutoUpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.CheckUpdateMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ElrorixWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.KryptonManager = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonRichTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
        Me.ButtonSpecAny1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel.SuspendLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonNavigator1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonPanel.Controls.Add(Me.StatusStrip1)
        Me.KryptonPanel.Controls.Add(Me.MenuStrip1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.KryptonPanel.Size = New System.Drawing.Size(1077, 487)
        Me.KryptonPanel.TabIndex = 0
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Bar.TabBorderStyle = ComponentFactory.Krypton.Toolkit.TabBorderStyle.OneNote
        Me.KryptonNavigator1.Bar.TabStyle = ComponentFactory.Krypton.Toolkit.TabStyle.OneNote
        Me.KryptonNavigator1.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.ShowEnabled
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonNavigator1.Group.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonNavigator1.Group.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderCalendar
        Me.KryptonNavigator1.Location = New System.Drawing.Point(0, 24)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.NavigatorMode = ComponentFactory.Krypton.Navigator.NavigatorMode.BarCheckButtonGroupInside
        Me.KryptonNavigator1.PageBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonNavigator1.Panel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelClient
        Me.KryptonNavigator1.Size = New System.Drawing.Size(1077, 441)
        Me.KryptonNavigator1.TabIndex = 3
        Me.KryptonNavigator1.Text = "KryptonDockableNavigator1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.VersionLabel})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 465)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.Size = New System.Drawing.Size(1077, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(121, 17)
        Me.ToolStripStatusLabel1.Text = "ToolStripStatusLabel1"
        '
        'VersionLabel
        '
        Me.VersionLabel.Name = "VersionLabel"
        Me.VersionLabel.Size = New System.Drawing.Size(941, 17)
        Me.VersionLabel.Spring = True
        Me.VersionLabel.Text = "VersionLabel"
        Me.VersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectionsToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ΒοήθειαToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1077, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConnectionsToolStripMenuItem
        '
        Me.ConnectionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1, Me.ToolStripMenuItem1})
        Me.ConnectionsToolStripMenuItem.Name = "ConnectionsToolStripMenuItem"
        Me.ConnectionsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ConnectionsToolStripMenuItem.Text = "Συνδέσεις"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(268, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.edit
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(271, 22)
        Me.ToolStripMenuItem1.Text = "Προσθήκη / Επεξεργασία Συνδέσεων"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ΣτοιχείαΕταιρείαςToolStripMenuItem, Me.ToolStripSeparator2, Me.ThemesMenu, Me.CaptureToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.SettingsToolStripMenuItem.Text = "Ρυθμίσεις"
        '
        'ΣτοιχείαΕταιρείαςToolStripMenuItem
        '
        Me.ΣτοιχείαΕταιρείαςToolStripMenuItem.Image = CType(resources.GetObject("ΣτοιχείαΕταιρείαςToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ΣτοιχείαΕταιρείαςToolStripMenuItem.Name = "ΣτοιχείαΕταιρείαςToolStripMenuItem"
        Me.ΣτοιχείαΕταιρείαςToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ΣτοιχείαΕταιρείαςToolStripMenuItem.Text = "Παράμετροι προγράμματος"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(258, 6)
        '
        'ThemesMenu
        '
        Me.ThemesMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Office2007BlackToolStripMenuItem, Me.Office2007BlueToolStripMenuItem, Me.Office2007SilverToolStripMenuItem, Me.ToolStripSeparator5, Me.Office2010BlackToolStripMenuItem, Me.Office2010BlueToolStripMenuItem, Me.Office2010SilverToolStripMenuItem, Me.ToolStripSeparator4, Me.ProfessionalOffice2003ToolStripMenuItem, Me.ProfessionalSystemToolStripMenuItem, Me.ToolStripSeparator3, Me.SparkleBlueToolStripMenuItem, Me.SparkleOrangeToolStripMenuItem, Me.SparklePurpleToolStripMenuItem})
        Me.ThemesMenu.Name = "ThemesMenu"
        Me.ThemesMenu.Size = New System.Drawing.Size(261, 22)
        Me.ThemesMenu.Text = "Εμφάνιση"
        '
        'Office2007BlackToolStripMenuItem
        '
        Me.Office2007BlackToolStripMenuItem.Name = "Office2007BlackToolStripMenuItem"
        Me.Office2007BlackToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Office2007BlackToolStripMenuItem.Tag = "4"
        Me.Office2007BlackToolStripMenuItem.Text = "Office 2007 Black"
        '
        'Office2007BlueToolStripMenuItem
        '
        Me.Office2007BlueToolStripMenuItem.Name = "Office2007BlueToolStripMenuItem"
        Me.Office2007BlueToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Office2007BlueToolStripMenuItem.Tag = "2"
        Me.Office2007BlueToolStripMenuItem.Text = "Office 2007 Blue"
        '
        'Office2007SilverToolStripMenuItem
        '
        Me.Office2007SilverToolStripMenuItem.Name = "Office2007SilverToolStripMenuItem"
        Me.Office2007SilverToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Office2007SilverToolStripMenuItem.Tag = "3"
        Me.Office2007SilverToolStripMenuItem.Text = "Office 2007 Silver"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(197, 6)
        '
        'Office2010BlackToolStripMenuItem
        '
        Me.Office2010BlackToolStripMenuItem.Name = "Office2010BlackToolStripMenuItem"
        Me.Office2010BlackToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Office2010BlackToolStripMenuItem.Tag = "7"
        Me.Office2010BlackToolStripMenuItem.Text = "Office 2010 Black"
        '
        'Office2010BlueToolStripMenuItem
        '
        Me.Office2010BlueToolStripMenuItem.Name = "Office2010BlueToolStripMenuItem"
        Me.Office2010BlueToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Office2010BlueToolStripMenuItem.Tag = "5"
        Me.Office2010BlueToolStripMenuItem.Text = "Office 2010 Blue"
        '
        'Office2010SilverToolStripMenuItem
        '
        Me.Office2010SilverToolStripMenuItem.Name = "Office2010SilverToolStripMenuItem"
        Me.Office2010SilverToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.Office2010SilverToolStripMenuItem.Tag = "6"
        Me.Office2010SilverToolStripMenuItem.Text = "Office 2010 Silver"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(197, 6)
        '
        'ProfessionalOffice2003ToolStripMenuItem
        '
        Me.ProfessionalOffice2003ToolStripMenuItem.Name = "ProfessionalOffice2003ToolStripMenuItem"
        Me.ProfessionalOffice2003ToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ProfessionalOffice2003ToolStripMenuItem.Tag = "1"
        Me.ProfessionalOffice2003ToolStripMenuItem.Text = "Professional Office 2003"
        '
        'ProfessionalSystemToolStripMenuItem
        '
        Me.ProfessionalSystemToolStripMenuItem.Name = "ProfessionalSystemToolStripMenuItem"
        Me.ProfessionalSystemToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ProfessionalSystemToolStripMenuItem.Tag = "0"
        Me.ProfessionalSystemToolStripMenuItem.Text = "Professional System"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(197, 6)
        '
        'SparkleBlueToolStripMenuItem
        '
        Me.SparkleBlueToolStripMenuItem.Name = "SparkleBlueToolStripMenuItem"
        Me.SparkleBlueToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SparkleBlueToolStripMenuItem.Tag = "8"
        Me.SparkleBlueToolStripMenuItem.Text = "Sparkle Blue"
        '
        'SparkleOrangeToolStripMenuItem
        '
        Me.SparkleOrangeToolStripMenuItem.Name = "SparkleOrangeToolStripMenuItem"
        Me.SparkleOrangeToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SparkleOrangeToolStripMenuItem.Tag = "9"
        Me.SparkleOrangeToolStripMenuItem.Text = "Sparkle Orange"
        '
        'SparklePurpleToolStripMenuItem
        '
        Me.SparklePurpleToolStripMenuItem.Name = "SparklePurpleToolStripMenuItem"
        Me.SparklePurpleToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SparklePurpleToolStripMenuItem.Tag = "10"
        Me.SparklePurpleToolStripMenuItem.Text = "Sparkle Purple"
        '
        'CaptureToolStripMenuItem
        '
        Me.CaptureToolStripMenuItem.Image = CType(resources.GetObject("CaptureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CaptureToolStripMenuItem.Name = "CaptureToolStripMenuItem"
        Me.CaptureToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.CaptureToolStripMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.CaptureToolStripMenuItem.Text = "Αποθήκευση οθόνης σε εικόνα [F3]"
        '
        'ΒοήθειαToolStripMenuItem
        '
        Me.ΒοήθειαToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem, Me.ΕνημέρωσηΕφαρμογήςToolStripMenuItem, Me.ElrorixWebsiteToolStripMenuItem, Me.ToolStripSeparator6, Me.AboutToolStripMenuItem})
        Me.ΒοήθειαToolStripMenuItem.Name = "ΒοήθειαToolStripMenuItem"
        Me.ΒοήθειαToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.ΒοήθειαToolStripMenuItem.Text = "Βοήθεια"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Image = CType(resources.GetObject("HelpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.HelpToolStripMenuItem.Text = "Οδηγίες για την χρήση Quavitra"
        '
        'ΕνημέρωσηΕφαρμογήςToolStripMenuItem
        '
        Me.ΕνημέρωσηΕφαρμογήςToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AutoUpdateMenuItem, Me.ToolStripMenuItem2, Me.CheckUpdateMenu})
        Me.ΕνημέρωσηΕφαρμογήςToolStripMenuItem.Name = "ΕνημέρωσηΕφαρμογήςToolStripMenuItem"
        Me.ΕνημέρωσηΕφαρμογήςToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ΕνημέρωσηΕφαρμογήςToolStripMenuItem.Text = "Ενημέρωση εφαρμογής"
        '
        'AutoUpdateMenuItem
        '
        Me.AutoUpdateMenuItem.Checked = True
        Me.AutoUpdateMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoUpdateMenuItem.Name = "AutoUpdateMenuItem"
        Me.AutoUpdateMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.AutoUpdateMenuItem.Text = "Ενεργοποίηση αυτόματης ενημέρωσης"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(281, 6)
        '
        'CheckUpdateMenu
        '
        Me.CheckUpdateMenu.Image = CType(resources.GetObject("CheckUpdateMenu.Image"), System.Drawing.Image)
        Me.CheckUpdateMenu.Name = "CheckUpdateMenu"
        Me.CheckUpdateMenu.Size = New System.Drawing.Size(284, 22)
        Me.CheckUpdateMenu.Text = "Έλεγχος για ενημερωμένες εκδόσεις"
        '
        'ElrorixWebsiteToolStripMenuItem
        '
        Me.ElrorixWebsiteToolStripMenuItem.Name = "ElrorixWebsiteToolStripMenuItem"
        Me.ElrorixWebsiteToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ElrorixWebsiteToolStripMenuItem.Tag = "0|http://www.elrorix.example"
        Me.ElrorixWebsiteToolStripMenuItem.Text = "Elrorix website"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(245, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.AboutToolStripMenuItem.Text = "Σχετικά"
        '
        'KryptonRichTextBox1
        '
        Me.KryptonRichTextBox1.AllowButtonSpecToolTips = True
        Me.KryptonRichTextBox1.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButtonSpecAny1})
        Me.KryptonRichTextBox1.Location = New System.Drawing.Point(229, 115)
        Me.KryptonRichTextBox1.Name = "KryptonRichTextBox1"
        Me.KryptonRichTextBox1.Size = New System.Drawing.Size(589, 158)
        Me.KryptonRichTextBox1.TabIndex = 0
        Me.KryptonRichTextBox1.Text = "<font style=""color:blue"">Quavitra 3</font>"
        '
        'ButtonSpecAny1
        '
        Me.ButtonSpecAny1.UniqueName = "F67334FF98D946F5358215F91868A823"
        '
        'mainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1077, 487)
        Me.Controls.Add(Me.KryptonPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "mainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Quavitra 3"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        Me.KryptonPanel.PerformLayout()
        CType(Me.KryptonNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonNavigator1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonManager As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ConnectionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VersionLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents KryptonRichTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents ButtonSpecAny1 As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents ΣτοιχείαΕταιρείαςToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemesMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Docking.KryptonDockableNavigator
    Friend WithEvents CaptureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Office2007BlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007SilverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010BlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010SilverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessionalOffice2003ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessionalSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparkleBlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparkleOrangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparklePurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ΒοήθειαToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElrorixWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ΕνημέρωσηΕφαρμογήςToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AutoUpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckUpdateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator

End Class
