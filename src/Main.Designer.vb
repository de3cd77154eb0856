<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.Button_Setting = New System.Windows.Forms.Button()
        Me.Button_WoWRun = New System.Windows.Forms.Button()
        Me.Button_Addon = New System.Windows.Forms.Button()
        Me.Update_Button = New System.Windows.Forms.Button()
        Me.TS3_Run = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Button_TBC_Addons = New System.Windows.Forms.Button()
        Me.Button_CATA_Addons = New System.Windows.Forms.Button()
        Me.TS3_Combo2 = New System.Windows.Forms.ComboBox()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CacheLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Setting
        '
        Me.Button_Setting.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button_Setting.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Setting.Location = New System.Drawing.Point(12, 43)
        Me.Button_Setting.Name = "Button_Setting"
        Me.Button_Setting.Size = New System.Drawing.Size(113, 25)
        Me.Button_Setting.TabIndex = 2
        Me.Button_Setting.Text = "Settings"
        Me.Button_Setting.UseVisualStyleBackColor = True
        '
        'Button_WoWRun
        '
        Me.Button_WoWRun.Location = New System.Drawing.Point(12, 12)
        Me.Button_WoWRun.Name = "Button_WoWRun"
        Me.Button_WoWRun.Size = New System.Drawing.Size(113, 25)
        Me.Button_WoWRun.TabIndex = 0
        Me.Button_WoWRun.Text = "WoW Starten"
        Me.Button_WoWRun.UseVisualStyleBackColor = True
        '
        'Button_Addon
        '
        Me.Button_Addon.Location = New System.Drawing.Point(179, 43)
        Me.Button_Addon.Name = "Button_Addon"
        Me.Button_Addon.Size = New System.Drawing.Size(113, 25)
        Me.Button_Addon.TabIndex = 3
        Me.Button_Addon.Text = "Addons"
        '
        'Update_Button
        '
        Me.Update_Button.Location = New System.Drawing.Point(179, 74)
        Me.Update_Button.Name = "Update_Button"
        Me.Update_Button.Size = New System.Drawing.Size(113, 25)
        Me.Update_Button.TabIndex = 5
        Me.Update_Button.Text = "Update verfügbar"
        Me.Update_Button.UseVisualStyleBackColor = True
        '
        'TS3_Run
        '
        Me.TS3_Run.Location = New System.Drawing.Point(179, 12)
        Me.TS3_Run.Name = "TS3_Run"
        Me.TS3_Run.Size = New System.Drawing.Size(113, 25)
        Me.TS3_Run.TabIndex = 1
        Me.TS3_Run.Text = "TS3 Starten"
        Me.TS3_Run.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"TBC", "WotLK", "Cataclysm"})
        Me.ComboBox1.Location = New System.Drawing.Point(12, 74)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(113, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'Button_TBC_Addons
        '
        Me.Button_TBC_Addons.Location = New System.Drawing.Point(179, 43)
        Me.Button_TBC_Addons.Name = "Button_TBC_Addons"
        Me.Button_TBC_Addons.Size = New System.Drawing.Size(113, 25)
        Me.Button_TBC_Addons.TabIndex = 6
        Me.Button_TBC_Addons.Text = "Addons"
        Me.Button_TBC_Addons.UseVisualStyleBackColor = True
        '
        'Button_CATA_Addons
        '
        Me.Button_CATA_Addons.Location = New System.Drawing.Point(179, 43)
        Me.Button_CATA_Addons.Name = "Button_CATA_Addons"
        Me.Button_CATA_Addons.Size = New System.Drawing.Size(113, 25)
        Me.Button_CATA_Addons.TabIndex = 7
        Me.Button_CATA_Addons.Text = "Addons"
        Me.Button_CATA_Addons.UseVisualStyleBackColor = True
        '
        'TS3_Combo2
        '
        Me.TS3_Combo2.FormattingEnabled = True
        Me.TS3_Combo2.Location = New System.Drawing.Point(22, 137)
        Me.TS3_Combo2.Name = "TS3_Combo2"
        Me.TS3_Combo2.Size = New System.Drawing.Size(250, 21)
        Me.TS3_Combo2.TabIndex = 8
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "WoW Launcher"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CacheLeerenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(143, 48)
        '
        'CacheLeerenToolStripMenuItem
        '
        Me.CacheLeerenToolStripMenuItem.Name = "CacheLeerenToolStripMenuItem"
        Me.CacheLeerenToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.CacheLeerenToolStripMenuItem.Text = "Cache leeren"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'Main
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(304, 212)
        Me.Controls.Add(Me.TS3_Combo2)
        Me.Controls.Add(Me.Button_CATA_Addons)
        Me.Controls.Add(Me.Button_TBC_Addons)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.TS3_Run)
        Me.Controls.Add(Me.Update_Button)
        Me.Controls.Add(Me.Button_Addon)
        Me.Controls.Add(Me.Button_WoWRun)
        Me.Controls.Add(Me.Button_Setting)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(320, 250)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(320, 250)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WoW Launcher"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button_Setting As System.Windows.Forms.Button
    Friend WithEvents Button_WoWRun As System.Windows.Forms.Button
    Friend WithEvents Button_Addon As System.Windows.Forms.Button
    Friend WithEvents Update_Button As System.Windows.Forms.Button
    Friend WithEvents TS3_Run As System.Windows.Forms.Button
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button_TBC_Addons As System.Windows.Forms.Button
    Friend WithEvents Button_CATA_Addons As System.Windows.Forms.Button
    Friend WithEvents TS3_Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CacheLeerenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
