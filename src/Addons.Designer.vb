<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Addons
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Addons))
        Me.PallyPower_Text = New System.Windows.Forms.Label()
        Me.PallyPower_Install = New System.Windows.Forms.Button()
        Me.PallyPower_Installed = New System.Windows.Forms.CheckBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Altoholic_Label = New System.Windows.Forms.Label()
        Me.Altoholic_Install = New System.Windows.Forms.Button()
        Me.Altoholic_Installed = New System.Windows.Forms.CheckBox()
        Me.Auctioneer_Label = New System.Windows.Forms.Label()
        Me.Auctioneer_Install = New System.Windows.Forms.Button()
        Me.Auctioneer_Installed = New System.Windows.Forms.CheckBox()
        Me.MobMap_Label = New System.Windows.Forms.Label()
        Me.MobMap_Install = New System.Windows.Forms.Button()
        Me.MobMap_Installed = New System.Windows.Forms.CheckBox()
        Me.ACP_Label = New System.Windows.Forms.Label()
        Me.ACP_Install = New System.Windows.Forms.Button()
        Me.ACP_Installed = New System.Windows.Forms.CheckBox()
        Me.AckisRecipeList_Label = New System.Windows.Forms.Label()
        Me.AckisRecipeList_Install = New System.Windows.Forms.Button()
        Me.AckisRecipeList_Installed = New System.Windows.Forms.CheckBox()
        Me.DBM_Label = New System.Windows.Forms.Label()
        Me.DBM_Install = New System.Windows.Forms.Button()
        Me.DBM_Installed = New System.Windows.Forms.CheckBox()
        Me.Silver_Dragon_Label = New System.Windows.Forms.Label()
        Me.Silver_Dragon_Install = New System.Windows.Forms.Button()
        Me.Silver_Dragon_Installed = New System.Windows.Forms.CheckBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Tank_Tab = New System.Windows.Forms.TabPage()
        Me.Omen_Installed = New System.Windows.Forms.CheckBox()
        Me.Omen_Install = New System.Windows.Forms.Button()
        Me.Omen_Label = New System.Windows.Forms.Label()
        Me.Grid_Installed = New System.Windows.Forms.CheckBox()
        Me.Grid_Label = New System.Windows.Forms.Label()
        Me.Grid_Install = New System.Windows.Forms.Button()
        Me.Heal_Tab = New System.Windows.Forms.TabPage()
        Me.HealBot_Installed = New System.Windows.Forms.CheckBox()
        Me.HealBot_Install = New System.Windows.Forms.Button()
        Me.HealBot_Label = New System.Windows.Forms.Label()
        Me.Pala_Tab = New System.Windows.Forms.TabPage()
        Me.Other_Tab = New System.Windows.Forms.TabPage()
        Me.VIPTeleport_Install = New System.Windows.Forms.Button()
        Me.ClassTimer_Installed = New System.Windows.Forms.CheckBox()
        Me.VIPTeleport_Installed = New System.Windows.Forms.CheckBox()
        Me.ClassTimer_Label = New System.Windows.Forms.Label()
        Me.VIPTeleport_Label = New System.Windows.Forms.Label()
        Me.ClassTimer_Install = New System.Windows.Forms.Button()
        Me.Bartender_Installed = New System.Windows.Forms.CheckBox()
        Me.Bartender_Install = New System.Windows.Forms.Button()
        Me.Bartender_Label = New System.Windows.Forms.Label()
        Me.GearScore_Install = New System.Windows.Forms.Button()
        Me.GearScore_Label = New System.Windows.Forms.Label()
        Me.GearScore_Installed = New System.Windows.Forms.CheckBox()
        Me.RaidRoll_Install = New System.Windows.Forms.Button()
        Me.RaidRoll_installed = New System.Windows.Forms.CheckBox()
        Me.RaidRoll_Label = New System.Windows.Forms.Label()
        Me.WIM_Install = New System.Windows.Forms.Button()
        Me.WIM_Label = New System.Windows.Forms.Label()
        Me.WIM_Installed = New System.Windows.Forms.CheckBox()
        Me.Minimap_Install = New System.Windows.Forms.Button()
        Me.Minimap_Installed = New System.Windows.Forms.CheckBox()
        Me.Minimap_Label = New System.Windows.Forms.Label()
        Me.Postal_Install = New System.Windows.Forms.Button()
        Me.Postal_Installed = New System.Windows.Forms.CheckBox()
        Me.Postal_Label = New System.Windows.Forms.Label()
        Me.Titan_Install = New System.Windows.Forms.Button()
        Me.Titan_Installed = New System.Windows.Forms.CheckBox()
        Me.Titan_Label = New System.Windows.Forms.Label()
        Me.Chatter_Install = New System.Windows.Forms.Button()
        Me.Chatter_Installed = New System.Windows.Forms.CheckBox()
        Me.Chatter_Label = New System.Windows.Forms.Label()
        Me.AtlasLoot_Label = New System.Windows.Forms.Label()
        Me.AtlasLoot_Install = New System.Windows.Forms.Button()
        Me.AtlasLoot_Installed = New System.Windows.Forms.CheckBox()
        Me.Quartz_Label = New System.Windows.Forms.Label()
        Me.Bagnon_Label = New System.Windows.Forms.Label()
        Me.Recount_Label = New System.Windows.Forms.Label()
        Me.Quartz_Install = New System.Windows.Forms.Button()
        Me.Bagnon_Install = New System.Windows.Forms.Button()
        Me.Recount_Install = New System.Windows.Forms.Button()
        Me.Quartz_Installed = New System.Windows.Forms.CheckBox()
        Me.Bagnon_Installed = New System.Windows.Forms.CheckBox()
        Me.Recount_Installed = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.Tank_Tab.SuspendLayout()
        Me.Heal_Tab.SuspendLayout()
        Me.Pala_Tab.SuspendLayout()
        Me.Other_Tab.SuspendLayout()
        Me.SuspendLayout()
        '
        'PallyPower_Text
        '
        Me.PallyPower_Text.AutoSize = True
        Me.PallyPower_Text.Location = New System.Drawing.Point(3, 17)
        Me.PallyPower_Text.Name = "PallyPower_Text"
        Me.PallyPower_Text.Size = New System.Drawing.Size(62, 13)
        Me.PallyPower_Text.TabIndex = 0
        Me.PallyPower_Text.Text = "PallyPower "
        '
        'PallyPower_Install
        '
        Me.PallyPower_Install.Location = New System.Drawing.Point(144, 11)
        Me.PallyPower_Install.Name = "PallyPower_Install"
        Me.PallyPower_Install.Size = New System.Drawing.Size(133, 24)
        Me.PallyPower_Install.TabIndex = 1
        Me.PallyPower_Install.Text = "Installieren"
        Me.PallyPower_Install.UseVisualStyleBackColor = True
        '
        'PallyPower_Installed
        '
        Me.PallyPower_Installed.AutoCheck = False
        Me.PallyPower_Installed.AutoSize = True
        Me.PallyPower_Installed.CausesValidation = False
        Me.PallyPower_Installed.Location = New System.Drawing.Point(387, 13)
        Me.PallyPower_Installed.Name = "PallyPower_Installed"
        Me.PallyPower_Installed.Size = New System.Drawing.Size(67, 17)
        Me.PallyPower_Installed.TabIndex = 2
        Me.PallyPower_Installed.Text = "Installiert"
        Me.PallyPower_Installed.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(30, 480)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(834, 23)
        Me.ProgressBar1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 463)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 4
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 100
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ToolTip1.ToolTipTitle = "Addon Infos "
        '
        'Altoholic_Label
        '
        Me.Altoholic_Label.AutoSize = True
        Me.Altoholic_Label.Location = New System.Drawing.Point(34, 21)
        Me.Altoholic_Label.Name = "Altoholic_Label"
        Me.Altoholic_Label.Size = New System.Drawing.Size(47, 13)
        Me.Altoholic_Label.TabIndex = 5
        Me.Altoholic_Label.Text = "Altoholic"
        '
        'Altoholic_Install
        '
        Me.Altoholic_Install.Location = New System.Drawing.Point(142, 21)
        Me.Altoholic_Install.Name = "Altoholic_Install"
        Me.Altoholic_Install.Size = New System.Drawing.Size(99, 23)
        Me.Altoholic_Install.TabIndex = 6
        Me.Altoholic_Install.Text = "Installieren"
        Me.Altoholic_Install.UseVisualStyleBackColor = True
        '
        'Altoholic_Installed
        '
        Me.Altoholic_Installed.AutoCheck = False
        Me.Altoholic_Installed.AutoSize = True
        Me.Altoholic_Installed.Location = New System.Drawing.Point(272, 21)
        Me.Altoholic_Installed.Name = "Altoholic_Installed"
        Me.Altoholic_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Altoholic_Installed.TabIndex = 7
        Me.Altoholic_Installed.Text = "Installiert"
        Me.Altoholic_Installed.UseVisualStyleBackColor = True
        '
        'Auctioneer_Label
        '
        Me.Auctioneer_Label.AutoSize = True
        Me.Auctioneer_Label.Location = New System.Drawing.Point(34, 49)
        Me.Auctioneer_Label.Name = "Auctioneer_Label"
        Me.Auctioneer_Label.Size = New System.Drawing.Size(58, 13)
        Me.Auctioneer_Label.TabIndex = 8
        Me.Auctioneer_Label.Text = "Auctioneer"
        '
        'Auctioneer_Install
        '
        Me.Auctioneer_Install.Location = New System.Drawing.Point(142, 50)
        Me.Auctioneer_Install.Name = "Auctioneer_Install"
        Me.Auctioneer_Install.Size = New System.Drawing.Size(99, 23)
        Me.Auctioneer_Install.TabIndex = 9
        Me.Auctioneer_Install.Text = "Installieren"
        Me.Auctioneer_Install.UseVisualStyleBackColor = True
        '
        'Auctioneer_Installed
        '
        Me.Auctioneer_Installed.AutoCheck = False
        Me.Auctioneer_Installed.AutoSize = True
        Me.Auctioneer_Installed.Location = New System.Drawing.Point(272, 49)
        Me.Auctioneer_Installed.Name = "Auctioneer_Installed"
        Me.Auctioneer_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Auctioneer_Installed.TabIndex = 10
        Me.Auctioneer_Installed.Text = "Installiert"
        Me.Auctioneer_Installed.UseVisualStyleBackColor = True
        '
        'MobMap_Label
        '
        Me.MobMap_Label.AutoSize = True
        Me.MobMap_Label.Location = New System.Drawing.Point(34, 79)
        Me.MobMap_Label.Name = "MobMap_Label"
        Me.MobMap_Label.Size = New System.Drawing.Size(49, 13)
        Me.MobMap_Label.TabIndex = 11
        Me.MobMap_Label.Text = "MobMap"
        '
        'MobMap_Install
        '
        Me.MobMap_Install.Location = New System.Drawing.Point(142, 79)
        Me.MobMap_Install.Name = "MobMap_Install"
        Me.MobMap_Install.Size = New System.Drawing.Size(99, 23)
        Me.MobMap_Install.TabIndex = 12
        Me.MobMap_Install.Text = "Installieren"
        Me.MobMap_Install.UseVisualStyleBackColor = True
        '
        'MobMap_Installed
        '
        Me.MobMap_Installed.AutoCheck = False
        Me.MobMap_Installed.AutoSize = True
        Me.MobMap_Installed.Location = New System.Drawing.Point(272, 79)
        Me.MobMap_Installed.Name = "MobMap_Installed"
        Me.MobMap_Installed.Size = New System.Drawing.Size(67, 17)
        Me.MobMap_Installed.TabIndex = 13
        Me.MobMap_Installed.Text = "Installiert"
        Me.MobMap_Installed.UseVisualStyleBackColor = True
        '
        'ACP_Label
        '
        Me.ACP_Label.AutoSize = True
        Me.ACP_Label.Location = New System.Drawing.Point(34, 108)
        Me.ACP_Label.Name = "ACP_Label"
        Me.ACP_Label.Size = New System.Drawing.Size(104, 13)
        Me.ACP_Label.TabIndex = 14
        Me.ACP_Label.Text = "Addon Control Panel"
        '
        'ACP_Install
        '
        Me.ACP_Install.Location = New System.Drawing.Point(142, 108)
        Me.ACP_Install.Name = "ACP_Install"
        Me.ACP_Install.Size = New System.Drawing.Size(99, 23)
        Me.ACP_Install.TabIndex = 15
        Me.ACP_Install.Text = "Installieren"
        Me.ACP_Install.UseVisualStyleBackColor = True
        '
        'ACP_Installed
        '
        Me.ACP_Installed.AutoCheck = False
        Me.ACP_Installed.AutoSize = True
        Me.ACP_Installed.Location = New System.Drawing.Point(272, 108)
        Me.ACP_Installed.Name = "ACP_Installed"
        Me.ACP_Installed.Size = New System.Drawing.Size(67, 17)
        Me.ACP_Installed.TabIndex = 16
        Me.ACP_Installed.Text = "Installiert"
        Me.ACP_Installed.UseVisualStyleBackColor = True
        '
        'AckisRecipeList_Label
        '
        Me.AckisRecipeList_Label.AutoSize = True
        Me.AckisRecipeList_Label.Location = New System.Drawing.Point(34, 137)
        Me.AckisRecipeList_Label.Name = "AckisRecipeList_Label"
        Me.AckisRecipeList_Label.Size = New System.Drawing.Size(83, 13)
        Me.AckisRecipeList_Label.TabIndex = 17
        Me.AckisRecipeList_Label.Text = "AckisRecipeList"
        '
        'AckisRecipeList_Install
        '
        Me.AckisRecipeList_Install.Location = New System.Drawing.Point(142, 137)
        Me.AckisRecipeList_Install.Name = "AckisRecipeList_Install"
        Me.AckisRecipeList_Install.Size = New System.Drawing.Size(99, 23)
        Me.AckisRecipeList_Install.TabIndex = 18
        Me.AckisRecipeList_Install.Text = "Installieren"
        Me.AckisRecipeList_Install.UseVisualStyleBackColor = True
        '
        'AckisRecipeList_Installed
        '
        Me.AckisRecipeList_Installed.AutoCheck = False
        Me.AckisRecipeList_Installed.AutoSize = True
        Me.AckisRecipeList_Installed.Location = New System.Drawing.Point(272, 137)
        Me.AckisRecipeList_Installed.Name = "AckisRecipeList_Installed"
        Me.AckisRecipeList_Installed.Size = New System.Drawing.Size(67, 17)
        Me.AckisRecipeList_Installed.TabIndex = 19
        Me.AckisRecipeList_Installed.Text = "Installiert"
        Me.AckisRecipeList_Installed.UseVisualStyleBackColor = True
        '
        'DBM_Label
        '
        Me.DBM_Label.AutoSize = True
        Me.DBM_Label.Location = New System.Drawing.Point(34, 166)
        Me.DBM_Label.Name = "DBM_Label"
        Me.DBM_Label.Size = New System.Drawing.Size(31, 13)
        Me.DBM_Label.TabIndex = 20
        Me.DBM_Label.Text = "DBM"
        '
        'DBM_Install
        '
        Me.DBM_Install.Location = New System.Drawing.Point(142, 166)
        Me.DBM_Install.Name = "DBM_Install"
        Me.DBM_Install.Size = New System.Drawing.Size(99, 23)
        Me.DBM_Install.TabIndex = 21
        Me.DBM_Install.Text = "Installieren"
        Me.DBM_Install.UseVisualStyleBackColor = True
        '
        'DBM_Installed
        '
        Me.DBM_Installed.AutoCheck = False
        Me.DBM_Installed.AutoSize = True
        Me.DBM_Installed.Location = New System.Drawing.Point(272, 166)
        Me.DBM_Installed.Name = "DBM_Installed"
        Me.DBM_Installed.Size = New System.Drawing.Size(67, 17)
        Me.DBM_Installed.TabIndex = 22
        Me.DBM_Installed.Text = "Installiert"
        Me.DBM_Installed.UseVisualStyleBackColor = True
        '
        'Silver_Dragon_Label
        '
        Me.Silver_Dragon_Label.AutoSize = True
        Me.Silver_Dragon_Label.Location = New System.Drawing.Point(34, 195)
        Me.Silver_Dragon_Label.Name = "Silver_Dragon_Label"
        Me.Silver_Dragon_Label.Size = New System.Drawing.Size(71, 13)
        Me.Silver_Dragon_Label.TabIndex = 23
        Me.Silver_Dragon_Label.Text = "Silver Dragon"
        '
        'Silver_Dragon_Install
        '
        Me.Silver_Dragon_Install.Location = New System.Drawing.Point(142, 195)
        Me.Silver_Dragon_Install.Name = "Silver_Dragon_Install"
        Me.Silver_Dragon_Install.Size = New System.Drawing.Size(99, 23)
        Me.Silver_Dragon_Install.TabIndex = 24
        Me.Silver_Dragon_Install.Text = "Installieren"
        Me.Silver_Dragon_Install.UseVisualStyleBackColor = True
        '
        'Silver_Dragon_Installed
        '
        Me.Silver_Dragon_Installed.AutoCheck = False
        Me.Silver_Dragon_Installed.AutoSize = True
        Me.Silver_Dragon_Installed.Location = New System.Drawing.Point(272, 195)
        Me.Silver_Dragon_Installed.Name = "Silver_Dragon_Installed"
        Me.Silver_Dragon_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Silver_Dragon_Installed.TabIndex = 25
        Me.Silver_Dragon_Installed.Text = "Installiert"
        Me.Silver_Dragon_Installed.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Tank_Tab)
        Me.TabControl1.Controls.Add(Me.Heal_Tab)
        Me.TabControl1.Controls.Add(Me.Pala_Tab)
        Me.TabControl1.Controls.Add(Me.Other_Tab)
        Me.TabControl1.Location = New System.Drawing.Point(399, 21)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(465, 436)
        Me.TabControl1.TabIndex = 26
        '
        'Tank_Tab
        '
        Me.Tank_Tab.Controls.Add(Me.Omen_Installed)
        Me.Tank_Tab.Controls.Add(Me.Omen_Install)
        Me.Tank_Tab.Controls.Add(Me.Omen_Label)
        Me.Tank_Tab.Controls.Add(Me.Grid_Installed)
        Me.Tank_Tab.Controls.Add(Me.Grid_Label)
        Me.Tank_Tab.Controls.Add(Me.Grid_Install)
        Me.Tank_Tab.Location = New System.Drawing.Point(4, 22)
        Me.Tank_Tab.Name = "Tank_Tab"
        Me.Tank_Tab.Size = New System.Drawing.Size(457, 410)
        Me.Tank_Tab.TabIndex = 3
        Me.Tank_Tab.Text = "Tank"
        Me.Tank_Tab.UseVisualStyleBackColor = True
        '
        'Omen_Installed
        '
        Me.Omen_Installed.AutoCheck = False
        Me.Omen_Installed.AutoSize = True
        Me.Omen_Installed.Location = New System.Drawing.Point(387, 42)
        Me.Omen_Installed.Name = "Omen_Installed"
        Me.Omen_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Omen_Installed.TabIndex = 5
        Me.Omen_Installed.Text = "Installiert"
        Me.Omen_Installed.UseVisualStyleBackColor = True
        '
        'Omen_Install
        '
        Me.Omen_Install.Location = New System.Drawing.Point(144, 41)
        Me.Omen_Install.Name = "Omen_Install"
        Me.Omen_Install.Size = New System.Drawing.Size(133, 24)
        Me.Omen_Install.TabIndex = 4
        Me.Omen_Install.Text = "Installieren"
        Me.Omen_Install.UseVisualStyleBackColor = True
        '
        'Omen_Label
        '
        Me.Omen_Label.AutoSize = True
        Me.Omen_Label.Location = New System.Drawing.Point(3, 47)
        Me.Omen_Label.Name = "Omen_Label"
        Me.Omen_Label.Size = New System.Drawing.Size(35, 13)
        Me.Omen_Label.TabIndex = 3
        Me.Omen_Label.Text = "Omen"
        '
        'Grid_Installed
        '
        Me.Grid_Installed.AutoCheck = False
        Me.Grid_Installed.AutoSize = True
        Me.Grid_Installed.Location = New System.Drawing.Point(387, 13)
        Me.Grid_Installed.Name = "Grid_Installed"
        Me.Grid_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Grid_Installed.TabIndex = 2
        Me.Grid_Installed.Text = "Installiert"
        Me.Grid_Installed.UseVisualStyleBackColor = True
        '
        'Grid_Label
        '
        Me.Grid_Label.AutoSize = True
        Me.Grid_Label.Location = New System.Drawing.Point(3, 17)
        Me.Grid_Label.Name = "Grid_Label"
        Me.Grid_Label.Size = New System.Drawing.Size(26, 13)
        Me.Grid_Label.TabIndex = 1
        Me.Grid_Label.Text = "Grid"
        '
        'Grid_Install
        '
        Me.Grid_Install.Location = New System.Drawing.Point(144, 11)
        Me.Grid_Install.Name = "Grid_Install"
        Me.Grid_Install.Size = New System.Drawing.Size(133, 24)
        Me.Grid_Install.TabIndex = 0
        Me.Grid_Install.Text = "Installieren"
        Me.Grid_Install.UseVisualStyleBackColor = True
        '
        'Heal_Tab
        '
        Me.Heal_Tab.Controls.Add(Me.HealBot_Installed)
        Me.Heal_Tab.Controls.Add(Me.HealBot_Install)
        Me.Heal_Tab.Controls.Add(Me.HealBot_Label)
        Me.Heal_Tab.Location = New System.Drawing.Point(4, 22)
        Me.Heal_Tab.Name = "Heal_Tab"
        Me.Heal_Tab.Size = New System.Drawing.Size(457, 410)
        Me.Heal_Tab.TabIndex = 2
        Me.Heal_Tab.Text = "Heiler"
        Me.Heal_Tab.UseVisualStyleBackColor = True
        '
        'HealBot_Installed
        '
        Me.HealBot_Installed.AutoCheck = False
        Me.HealBot_Installed.AutoSize = True
        Me.HealBot_Installed.Location = New System.Drawing.Point(387, 13)
        Me.HealBot_Installed.Name = "HealBot_Installed"
        Me.HealBot_Installed.Size = New System.Drawing.Size(67, 17)
        Me.HealBot_Installed.TabIndex = 2
        Me.HealBot_Installed.Text = "Installiert"
        Me.HealBot_Installed.UseVisualStyleBackColor = True
        '
        'HealBot_Install
        '
        Me.HealBot_Install.Location = New System.Drawing.Point(144, 11)
        Me.HealBot_Install.Name = "HealBot_Install"
        Me.HealBot_Install.Size = New System.Drawing.Size(133, 24)
        Me.HealBot_Install.TabIndex = 1
        Me.HealBot_Install.Text = "Installieren"
        Me.HealBot_Install.UseVisualStyleBackColor = True
        '
        'HealBot_Label
        '
        Me.HealBot_Label.AutoSize = True
        Me.HealBot_Label.Location = New System.Drawing.Point(3, 17)
        Me.HealBot_Label.Name = "HealBot_Label"
        Me.HealBot_Label.Size = New System.Drawing.Size(45, 13)
        Me.HealBot_Label.TabIndex = 0
        Me.HealBot_Label.Text = "HealBot"
        '
        'Pala_Tab
        '
        Me.Pala_Tab.Controls.Add(Me.PallyPower_Install)
        Me.Pala_Tab.Controls.Add(Me.PallyPower_Text)
        Me.Pala_Tab.Controls.Add(Me.PallyPower_Installed)
        Me.Pala_Tab.Location = New System.Drawing.Point(4, 22)
        Me.Pala_Tab.Name = "Pala_Tab"
        Me.Pala_Tab.Padding = New System.Windows.Forms.Padding(3)
        Me.Pala_Tab.Size = New System.Drawing.Size(457, 410)
        Me.Pala_Tab.TabIndex = 0
        Me.Pala_Tab.Text = "Paladin"
        Me.Pala_Tab.UseVisualStyleBackColor = True
        '
        'Other_Tab
        '
        Me.Other_Tab.Controls.Add(Me.Recount_Installed)
        Me.Other_Tab.Controls.Add(Me.Bagnon_Installed)
        Me.Other_Tab.Controls.Add(Me.Quartz_Installed)
        Me.Other_Tab.Controls.Add(Me.Recount_Install)
        Me.Other_Tab.Controls.Add(Me.Bagnon_Install)
        Me.Other_Tab.Controls.Add(Me.Quartz_Install)
        Me.Other_Tab.Controls.Add(Me.Recount_Label)
        Me.Other_Tab.Controls.Add(Me.Bagnon_Label)
        Me.Other_Tab.Controls.Add(Me.Quartz_Label)
        Me.Other_Tab.Controls.Add(Me.VIPTeleport_Install)
        Me.Other_Tab.Controls.Add(Me.ClassTimer_Installed)
        Me.Other_Tab.Controls.Add(Me.VIPTeleport_Installed)
        Me.Other_Tab.Controls.Add(Me.ClassTimer_Label)
        Me.Other_Tab.Controls.Add(Me.VIPTeleport_Label)
        Me.Other_Tab.Controls.Add(Me.ClassTimer_Install)
        Me.Other_Tab.Controls.Add(Me.Bartender_Installed)
        Me.Other_Tab.Controls.Add(Me.Bartender_Install)
        Me.Other_Tab.Controls.Add(Me.Bartender_Label)
        Me.Other_Tab.Location = New System.Drawing.Point(4, 22)
        Me.Other_Tab.Name = "Other_Tab"
        Me.Other_Tab.Size = New System.Drawing.Size(457, 410)
        Me.Other_Tab.TabIndex = 4
        Me.Other_Tab.Text = "Andere"
        Me.Other_Tab.UseVisualStyleBackColor = True
        '
        'VIPTeleport_Install
        '
        Me.VIPTeleport_Install.Location = New System.Drawing.Point(144, 71)
        Me.VIPTeleport_Install.Name = "VIPTeleport_Install"
        Me.VIPTeleport_Install.Size = New System.Drawing.Size(133, 24)
        Me.VIPTeleport_Install.TabIndex = 9
        Me.VIPTeleport_Install.Text = "Installieren"
        Me.VIPTeleport_Install.UseVisualStyleBackColor = True
        '
        'ClassTimer_Installed
        '
        Me.ClassTimer_Installed.AutoCheck = False
        Me.ClassTimer_Installed.AutoSize = True
        Me.ClassTimer_Installed.CausesValidation = False
        Me.ClassTimer_Installed.Location = New System.Drawing.Point(387, 43)
        Me.ClassTimer_Installed.Name = "ClassTimer_Installed"
        Me.ClassTimer_Installed.Size = New System.Drawing.Size(67, 17)
        Me.ClassTimer_Installed.TabIndex = 8
        Me.ClassTimer_Installed.Text = "Installiert"
        Me.ClassTimer_Installed.UseVisualStyleBackColor = True
        '
        'VIPTeleport_Installed
        '
        Me.VIPTeleport_Installed.AutoCheck = False
        Me.VIPTeleport_Installed.AutoSize = True
        Me.VIPTeleport_Installed.CausesValidation = False
        Me.VIPTeleport_Installed.Location = New System.Drawing.Point(387, 73)
        Me.VIPTeleport_Installed.Name = "VIPTeleport_Installed"
        Me.VIPTeleport_Installed.Size = New System.Drawing.Size(67, 17)
        Me.VIPTeleport_Installed.TabIndex = 7
        Me.VIPTeleport_Installed.Text = "Installiert"
        Me.VIPTeleport_Installed.UseVisualStyleBackColor = True
        '
        'ClassTimer_Label
        '
        Me.ClassTimer_Label.AutoSize = True
        Me.ClassTimer_Label.Location = New System.Drawing.Point(3, 47)
        Me.ClassTimer_Label.Name = "ClassTimer_Label"
        Me.ClassTimer_Label.Size = New System.Drawing.Size(61, 13)
        Me.ClassTimer_Label.TabIndex = 6
        Me.ClassTimer_Label.Text = "Class Timer"
        '
        'VIPTeleport_Label
        '
        Me.VIPTeleport_Label.AutoSize = True
        Me.VIPTeleport_Label.Location = New System.Drawing.Point(3, 77)
        Me.VIPTeleport_Label.Name = "VIPTeleport_Label"
        Me.VIPTeleport_Label.Size = New System.Drawing.Size(66, 13)
        Me.VIPTeleport_Label.TabIndex = 5
        Me.VIPTeleport_Label.Text = "VIP Teleport"
        '
        'ClassTimer_Install
        '
        Me.ClassTimer_Install.Location = New System.Drawing.Point(144, 41)
        Me.ClassTimer_Install.Name = "ClassTimer_Install"
        Me.ClassTimer_Install.Size = New System.Drawing.Size(133, 24)
        Me.ClassTimer_Install.TabIndex = 4
        Me.ClassTimer_Install.Text = "Installieren"
        Me.ClassTimer_Install.UseVisualStyleBackColor = True
        '
        'Bartender_Installed
        '
        Me.Bartender_Installed.AutoCheck = False
        Me.Bartender_Installed.AutoSize = True
        Me.Bartender_Installed.CausesValidation = False
        Me.Bartender_Installed.Location = New System.Drawing.Point(387, 13)
        Me.Bartender_Installed.Name = "Bartender_Installed"
        Me.Bartender_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Bartender_Installed.TabIndex = 3
        Me.Bartender_Installed.Text = "Installiert"
        Me.Bartender_Installed.UseVisualStyleBackColor = True
        '
        'Bartender_Install
        '
        Me.Bartender_Install.Location = New System.Drawing.Point(144, 11)
        Me.Bartender_Install.Name = "Bartender_Install"
        Me.Bartender_Install.Size = New System.Drawing.Size(133, 24)
        Me.Bartender_Install.TabIndex = 2
        Me.Bartender_Install.Text = "Installieren"
        Me.Bartender_Install.UseVisualStyleBackColor = True
        '
        'Bartender_Label
        '
        Me.Bartender_Label.AutoSize = True
        Me.Bartender_Label.Location = New System.Drawing.Point(3, 17)
        Me.Bartender_Label.Name = "Bartender_Label"
        Me.Bartender_Label.Size = New System.Drawing.Size(53, 13)
        Me.Bartender_Label.TabIndex = 1
        Me.Bartender_Label.Text = "Bartender"
        '
        'GearScore_Install
        '
        Me.GearScore_Install.Location = New System.Drawing.Point(142, 224)
        Me.GearScore_Install.Name = "GearScore_Install"
        Me.GearScore_Install.Size = New System.Drawing.Size(99, 23)
        Me.GearScore_Install.TabIndex = 27
        Me.GearScore_Install.Text = "Installieren"
        Me.GearScore_Install.UseVisualStyleBackColor = True
        '
        'GearScore_Label
        '
        Me.GearScore_Label.AutoSize = True
        Me.GearScore_Label.Location = New System.Drawing.Point(34, 224)
        Me.GearScore_Label.Name = "GearScore_Label"
        Me.GearScore_Label.Size = New System.Drawing.Size(61, 13)
        Me.GearScore_Label.TabIndex = 28
        Me.GearScore_Label.Text = "Gear Score"
        '
        'GearScore_Installed
        '
        Me.GearScore_Installed.AutoCheck = False
        Me.GearScore_Installed.AutoSize = True
        Me.GearScore_Installed.Location = New System.Drawing.Point(272, 224)
        Me.GearScore_Installed.Name = "GearScore_Installed"
        Me.GearScore_Installed.Size = New System.Drawing.Size(67, 17)
        Me.GearScore_Installed.TabIndex = 29
        Me.GearScore_Installed.Text = "Installiert"
        Me.GearScore_Installed.UseVisualStyleBackColor = True
        '
        'RaidRoll_Install
        '
        Me.RaidRoll_Install.Location = New System.Drawing.Point(142, 253)
        Me.RaidRoll_Install.Name = "RaidRoll_Install"
        Me.RaidRoll_Install.Size = New System.Drawing.Size(99, 23)
        Me.RaidRoll_Install.TabIndex = 30
        Me.RaidRoll_Install.Text = "Installieren"
        Me.RaidRoll_Install.UseVisualStyleBackColor = True
        '
        'RaidRoll_installed
        '
        Me.RaidRoll_installed.AutoCheck = False
        Me.RaidRoll_installed.AutoSize = True
        Me.RaidRoll_installed.Location = New System.Drawing.Point(272, 253)
        Me.RaidRoll_installed.Name = "RaidRoll_installed"
        Me.RaidRoll_installed.Size = New System.Drawing.Size(67, 17)
        Me.RaidRoll_installed.TabIndex = 31
        Me.RaidRoll_installed.Text = "Installiert"
        Me.RaidRoll_installed.UseVisualStyleBackColor = True
        '
        'RaidRoll_Label
        '
        Me.RaidRoll_Label.AutoSize = True
        Me.RaidRoll_Label.Location = New System.Drawing.Point(34, 253)
        Me.RaidRoll_Label.Name = "RaidRoll_Label"
        Me.RaidRoll_Label.Size = New System.Drawing.Size(47, 13)
        Me.RaidRoll_Label.TabIndex = 32
        Me.RaidRoll_Label.Text = "RaidRoll"
        '
        'WIM_Install
        '
        Me.WIM_Install.Location = New System.Drawing.Point(142, 282)
        Me.WIM_Install.Name = "WIM_Install"
        Me.WIM_Install.Size = New System.Drawing.Size(99, 23)
        Me.WIM_Install.TabIndex = 33
        Me.WIM_Install.Text = "Installieren"
        Me.WIM_Install.UseVisualStyleBackColor = True
        '
        'WIM_Label
        '
        Me.WIM_Label.AutoSize = True
        Me.WIM_Label.Location = New System.Drawing.Point(34, 282)
        Me.WIM_Label.Name = "WIM_Label"
        Me.WIM_Label.Size = New System.Drawing.Size(30, 13)
        Me.WIM_Label.TabIndex = 34
        Me.WIM_Label.Text = "WIM"
        '
        'WIM_Installed
        '
        Me.WIM_Installed.AutoCheck = False
        Me.WIM_Installed.AutoSize = True
        Me.WIM_Installed.Location = New System.Drawing.Point(272, 282)
        Me.WIM_Installed.Name = "WIM_Installed"
        Me.WIM_Installed.Size = New System.Drawing.Size(67, 17)
        Me.WIM_Installed.TabIndex = 35
        Me.WIM_Installed.Text = "Installiert"
        Me.WIM_Installed.UseVisualStyleBackColor = True
        '
        'Minimap_Install
        '
        Me.Minimap_Install.Location = New System.Drawing.Point(142, 311)
        Me.Minimap_Install.Name = "Minimap_Install"
        Me.Minimap_Install.Size = New System.Drawing.Size(99, 23)
        Me.Minimap_Install.TabIndex = 36
        Me.Minimap_Install.Text = "Installieren"
        Me.Minimap_Install.UseVisualStyleBackColor = True
        '
        'Minimap_Installed
        '
        Me.Minimap_Installed.AutoCheck = False
        Me.Minimap_Installed.AutoSize = True
        Me.Minimap_Installed.Location = New System.Drawing.Point(272, 311)
        Me.Minimap_Installed.Name = "Minimap_Installed"
        Me.Minimap_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Minimap_Installed.TabIndex = 37
        Me.Minimap_Installed.Text = "Installiert"
        Me.Minimap_Installed.UseVisualStyleBackColor = True
        '
        'Minimap_Label
        '
        Me.Minimap_Label.AutoSize = True
        Me.Minimap_Label.Location = New System.Drawing.Point(34, 311)
        Me.Minimap_Label.Name = "Minimap_Label"
        Me.Minimap_Label.Size = New System.Drawing.Size(106, 13)
        Me.Minimap_Label.TabIndex = 38
        Me.Minimap_Label.Text = "MinimapButtonFrame"
        '
        'Postal_Install
        '
        Me.Postal_Install.Location = New System.Drawing.Point(142, 340)
        Me.Postal_Install.Name = "Postal_Install"
        Me.Postal_Install.Size = New System.Drawing.Size(99, 23)
        Me.Postal_Install.TabIndex = 39
        Me.Postal_Install.Text = "Installieren"
        Me.Postal_Install.UseVisualStyleBackColor = True
        '
        'Postal_Installed
        '
        Me.Postal_Installed.AutoCheck = False
        Me.Postal_Installed.AutoSize = True
        Me.Postal_Installed.Location = New System.Drawing.Point(272, 340)
        Me.Postal_Installed.Name = "Postal_Installed"
        Me.Postal_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Postal_Installed.TabIndex = 40
        Me.Postal_Installed.Text = "Installiert"
        Me.Postal_Installed.UseVisualStyleBackColor = True
        '
        'Postal_Label
        '
        Me.Postal_Label.AutoSize = True
        Me.Postal_Label.Location = New System.Drawing.Point(34, 340)
        Me.Postal_Label.Name = "Postal_Label"
        Me.Postal_Label.Size = New System.Drawing.Size(36, 13)
        Me.Postal_Label.TabIndex = 41
        Me.Postal_Label.Text = "Postal"
        '
        'Titan_Install
        '
        Me.Titan_Install.Location = New System.Drawing.Point(142, 369)
        Me.Titan_Install.Name = "Titan_Install"
        Me.Titan_Install.Size = New System.Drawing.Size(99, 23)
        Me.Titan_Install.TabIndex = 42
        Me.Titan_Install.Text = "Button1"
        Me.Titan_Install.UseVisualStyleBackColor = True
        '
        'Titan_Installed
        '
        Me.Titan_Installed.AutoCheck = False
        Me.Titan_Installed.AutoSize = True
        Me.Titan_Installed.Location = New System.Drawing.Point(272, 369)
        Me.Titan_Installed.Name = "Titan_Installed"
        Me.Titan_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Titan_Installed.TabIndex = 43
        Me.Titan_Installed.Text = "Installiert"
        Me.Titan_Installed.UseVisualStyleBackColor = True
        '
        'Titan_Label
        '
        Me.Titan_Label.AutoSize = True
        Me.Titan_Label.Location = New System.Drawing.Point(34, 369)
        Me.Titan_Label.Name = "Titan_Label"
        Me.Titan_Label.Size = New System.Drawing.Size(61, 13)
        Me.Titan_Label.TabIndex = 44
        Me.Titan_Label.Text = "Titan Panel"
        '
        'Chatter_Install
        '
        Me.Chatter_Install.Location = New System.Drawing.Point(142, 398)
        Me.Chatter_Install.Name = "Chatter_Install"
        Me.Chatter_Install.Size = New System.Drawing.Size(99, 23)
        Me.Chatter_Install.TabIndex = 45
        Me.Chatter_Install.Text = "Button1"
        Me.Chatter_Install.UseVisualStyleBackColor = True
        '
        'Chatter_Installed
        '
        Me.Chatter_Installed.AutoCheck = False
        Me.Chatter_Installed.AutoSize = True
        Me.Chatter_Installed.Location = New System.Drawing.Point(272, 394)
        Me.Chatter_Installed.Name = "Chatter_Installed"
        Me.Chatter_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Chatter_Installed.TabIndex = 46
        Me.Chatter_Installed.Text = "Installiert"
        Me.Chatter_Installed.UseVisualStyleBackColor = True
        '
        'Chatter_Label
        '
        Me.Chatter_Label.AutoSize = True
        Me.Chatter_Label.Location = New System.Drawing.Point(34, 398)
        Me.Chatter_Label.Name = "Chatter_Label"
        Me.Chatter_Label.Size = New System.Drawing.Size(41, 13)
        Me.Chatter_Label.TabIndex = 47
        Me.Chatter_Label.Text = "Chatter"
        '
        'AtlasLoot_Label
        '
        Me.AtlasLoot_Label.AutoSize = True
        Me.AtlasLoot_Label.Location = New System.Drawing.Point(34, 427)
        Me.AtlasLoot_Label.Name = "AtlasLoot_Label"
        Me.AtlasLoot_Label.Size = New System.Drawing.Size(54, 13)
        Me.AtlasLoot_Label.TabIndex = 48
        Me.AtlasLoot_Label.Text = "Atlas Loot"
        '
        'AtlasLoot_Install
        '
        Me.AtlasLoot_Install.Location = New System.Drawing.Point(142, 427)
        Me.AtlasLoot_Install.Name = "AtlasLoot_Install"
        Me.AtlasLoot_Install.Size = New System.Drawing.Size(99, 23)
        Me.AtlasLoot_Install.TabIndex = 49
        Me.AtlasLoot_Install.Text = "Button1"
        Me.AtlasLoot_Install.UseVisualStyleBackColor = True
        '
        'AtlasLoot_Installed
        '
        Me.AtlasLoot_Installed.AutoCheck = False
        Me.AtlasLoot_Installed.AutoSize = True
        Me.AtlasLoot_Installed.Location = New System.Drawing.Point(272, 423)
        Me.AtlasLoot_Installed.Name = "AtlasLoot_Installed"
        Me.AtlasLoot_Installed.Size = New System.Drawing.Size(67, 17)
        Me.AtlasLoot_Installed.TabIndex = 50
        Me.AtlasLoot_Installed.Text = "Installiert"
        Me.AtlasLoot_Installed.UseVisualStyleBackColor = True
        '
        'Quartz_Label
        '
        Me.Quartz_Label.AutoSize = True
        Me.Quartz_Label.Location = New System.Drawing.Point(3, 167)
        Me.Quartz_Label.Name = "Quartz_Label"
        Me.Quartz_Label.Size = New System.Drawing.Size(38, 13)
        Me.Quartz_Label.TabIndex = 10
        Me.Quartz_Label.Text = "Quartz"
        '
        'Bagnon_Label
        '
        Me.Bagnon_Label.AutoSize = True
        Me.Bagnon_Label.Location = New System.Drawing.Point(3, 137)
        Me.Bagnon_Label.Name = "Bagnon_Label"
        Me.Bagnon_Label.Size = New System.Drawing.Size(44, 13)
        Me.Bagnon_Label.TabIndex = 11
        Me.Bagnon_Label.Text = "Bagnon"
        '
        'Recount_Label
        '
        Me.Recount_Label.AutoSize = True
        Me.Recount_Label.Location = New System.Drawing.Point(3, 107)
        Me.Recount_Label.Name = "Recount_Label"
        Me.Recount_Label.Size = New System.Drawing.Size(48, 13)
        Me.Recount_Label.TabIndex = 12
        Me.Recount_Label.Text = "Recount"
        '
        'Quartz_Install
        '
        Me.Quartz_Install.Location = New System.Drawing.Point(144, 161)
        Me.Quartz_Install.Name = "Quartz_Install"
        Me.Quartz_Install.Size = New System.Drawing.Size(133, 24)
        Me.Quartz_Install.TabIndex = 13
        Me.Quartz_Install.Text = "Installieren"
        Me.Quartz_Install.UseVisualStyleBackColor = True
        '
        'Bagnon_Install
        '
        Me.Bagnon_Install.Location = New System.Drawing.Point(144, 131)
        Me.Bagnon_Install.Name = "Bagnon_Install"
        Me.Bagnon_Install.Size = New System.Drawing.Size(133, 24)
        Me.Bagnon_Install.TabIndex = 14
        Me.Bagnon_Install.Text = "Installieren"
        Me.Bagnon_Install.UseVisualStyleBackColor = True
        '
        'Recount_Install
        '
        Me.Recount_Install.Location = New System.Drawing.Point(144, 101)
        Me.Recount_Install.Name = "Recount_Install"
        Me.Recount_Install.Size = New System.Drawing.Size(133, 24)
        Me.Recount_Install.TabIndex = 15
        Me.Recount_Install.Text = "Installieren"
        Me.Recount_Install.UseVisualStyleBackColor = True
        '
        'Quartz_Installed
        '
        Me.Quartz_Installed.AutoCheck = False
        Me.Quartz_Installed.AutoSize = True
        Me.Quartz_Installed.CausesValidation = False
        Me.Quartz_Installed.Location = New System.Drawing.Point(387, 163)
        Me.Quartz_Installed.Name = "Quartz_Installed"
        Me.Quartz_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Quartz_Installed.TabIndex = 16
        Me.Quartz_Installed.Text = "Installiert"
        Me.Quartz_Installed.UseVisualStyleBackColor = True
        '
        'Bagnon_Installed
        '
        Me.Bagnon_Installed.AutoCheck = False
        Me.Bagnon_Installed.AutoSize = True
        Me.Bagnon_Installed.CausesValidation = False
        Me.Bagnon_Installed.Location = New System.Drawing.Point(387, 133)
        Me.Bagnon_Installed.Name = "Bagnon_Installed"
        Me.Bagnon_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Bagnon_Installed.TabIndex = 17
        Me.Bagnon_Installed.Text = "Installiert"
        Me.Bagnon_Installed.UseVisualStyleBackColor = True
        '
        'Recount_Installed
        '
        Me.Recount_Installed.AutoCheck = False
        Me.Recount_Installed.AutoSize = True
        Me.Recount_Installed.CausesValidation = False
        Me.Recount_Installed.Location = New System.Drawing.Point(387, 103)
        Me.Recount_Installed.Name = "Recount_Installed"
        Me.Recount_Installed.Size = New System.Drawing.Size(67, 17)
        Me.Recount_Installed.TabIndex = 18
        Me.Recount_Installed.Text = "Installiert"
        Me.Recount_Installed.UseVisualStyleBackColor = True
        '
        'Addons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(876, 515)
        Me.Controls.Add(Me.AtlasLoot_Installed)
        Me.Controls.Add(Me.AtlasLoot_Install)
        Me.Controls.Add(Me.AtlasLoot_Label)
        Me.Controls.Add(Me.Chatter_Label)
        Me.Controls.Add(Me.Chatter_Installed)
        Me.Controls.Add(Me.Chatter_Install)
        Me.Controls.Add(Me.Titan_Label)
        Me.Controls.Add(Me.Titan_Installed)
        Me.Controls.Add(Me.Titan_Install)
        Me.Controls.Add(Me.Postal_Label)
        Me.Controls.Add(Me.Postal_Installed)
        Me.Controls.Add(Me.Postal_Install)
        Me.Controls.Add(Me.Minimap_Label)
        Me.Controls.Add(Me.Minimap_Installed)
        Me.Controls.Add(Me.Minimap_Install)
        Me.Controls.Add(Me.WIM_Installed)
        Me.Controls.Add(Me.WIM_Label)
        Me.Controls.Add(Me.WIM_Install)
        Me.Controls.Add(Me.RaidRoll_Label)
        Me.Controls.Add(Me.RaidRoll_installed)
        Me.Controls.Add(Me.RaidRoll_Install)
        Me.Controls.Add(Me.GearScore_Installed)
        Me.Controls.Add(Me.GearScore_Label)
        Me.Controls.Add(Me.GearScore_Install)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Silver_Dragon_Installed)
        Me.Controls.Add(Me.Silver_Dragon_Install)
        Me.Controls.Add(Me.Silver_Dragon_Label)
        Me.Controls.Add(Me.DBM_Installed)
        Me.Controls.Add(Me.DBM_Install)
        Me.Controls.Add(Me.DBM_Label)
        Me.Controls.Add(Me.AckisRecipeList_Installed)
        Me.Controls.Add(Me.AckisRecipeList_Install)
        Me.Controls.Add(Me.AckisRecipeList_Label)
        Me.Controls.Add(Me.ACP_Installed)
        Me.Controls.Add(Me.ACP_Install)
        Me.Controls.Add(Me.ACP_Label)
        Me.Controls.Add(Me.MobMap_Installed)
        Me.Controls.Add(Me.MobMap_Install)
        Me.Controls.Add(Me.MobMap_Label)
        Me.Controls.Add(Me.Auctioneer_Installed)
        Me.Controls.Add(Me.Auctioneer_Install)
        Me.Controls.Add(Me.Auctioneer_Label)
        Me.Controls.Add(Me.Altoholic_Installed)
        Me.Controls.Add(Me.Altoholic_Install)
        Me.Controls.Add(Me.Altoholic_Label)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Addons"
        Me.Text = "Addons"
        Me.TabControl1.ResumeLayout(False)
        Me.Tank_Tab.ResumeLayout(False)
        Me.Tank_Tab.PerformLayout()
        Me.Heal_Tab.ResumeLayout(False)
        Me.Heal_Tab.PerformLayout()
        Me.Pala_Tab.ResumeLayout(False)
        Me.Pala_Tab.PerformLayout()
        Me.Other_Tab.ResumeLayout(False)
        Me.Other_Tab.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PallyPower_Text As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Altoholic_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Auctioneer_Label As System.Windows.Forms.Label
    Friend WithEvents Auctioneer_Install As System.Windows.Forms.Button
    Friend WithEvents Auctioneer_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents MobMap_Label As System.Windows.Forms.Label
    Friend WithEvents MobMap_Install As System.Windows.Forms.Button
    Friend WithEvents MobMap_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents ACP_Label As System.Windows.Forms.Label
    Friend WithEvents ACP_Install As System.Windows.Forms.Button
    Friend WithEvents ACP_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents AckisRecipeList_Label As System.Windows.Forms.Label
    Friend WithEvents AckisRecipeList_Install As System.Windows.Forms.Button
    Friend WithEvents AckisRecipeList_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents DBM_Label As System.Windows.Forms.Label
    Friend WithEvents DBM_Install As System.Windows.Forms.Button
    Friend WithEvents DBM_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Silver_Dragon_Label As System.Windows.Forms.Label
    Friend WithEvents Silver_Dragon_Install As System.Windows.Forms.Button
    Friend WithEvents Silver_Dragon_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Pala_Tab As System.Windows.Forms.TabPage
    Friend WithEvents Tank_Tab As System.Windows.Forms.TabPage
    Friend WithEvents Heal_Tab As System.Windows.Forms.TabPage
    Friend WithEvents HealBot_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents HealBot_Install As System.Windows.Forms.Button
    Friend WithEvents HealBot_Label As System.Windows.Forms.Label
    Friend WithEvents GearScore_Install As System.Windows.Forms.Button
    Friend WithEvents GearScore_Label As System.Windows.Forms.Label
    Friend WithEvents GearScore_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents RaidRoll_Install As System.Windows.Forms.Button
    Friend WithEvents RaidRoll_installed As System.Windows.Forms.CheckBox
    Friend WithEvents RaidRoll_Label As System.Windows.Forms.Label
    Friend WithEvents Grid_Install As System.Windows.Forms.Button
    Friend WithEvents Grid_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Grid_Label As System.Windows.Forms.Label
    Friend WithEvents Omen_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Omen_Install As System.Windows.Forms.Button
    Friend WithEvents Omen_Label As System.Windows.Forms.Label
    Friend WithEvents WIM_Install As System.Windows.Forms.Button
    Friend WithEvents WIM_Label As System.Windows.Forms.Label
    Friend WithEvents WIM_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Minimap_Install As System.Windows.Forms.Button
    Friend WithEvents Minimap_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Minimap_Label As System.Windows.Forms.Label
    Friend WithEvents Postal_Install As System.Windows.Forms.Button
    Friend WithEvents Postal_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Postal_Label As System.Windows.Forms.Label
    Friend WithEvents Titan_Install As System.Windows.Forms.Button
    Friend WithEvents Titan_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Titan_Label As System.Windows.Forms.Label
    Friend WithEvents Chatter_Install As System.Windows.Forms.Button
    Friend WithEvents Chatter_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Chatter_Label As System.Windows.Forms.Label
    Friend WithEvents AtlasLoot_Label As System.Windows.Forms.Label
    Friend WithEvents AtlasLoot_Install As System.Windows.Forms.Button
    Friend WithEvents AtlasLoot_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Other_Tab As System.Windows.Forms.TabPage
    Friend WithEvents Bartender_Install As System.Windows.Forms.Button
    Friend WithEvents Bartender_Label As System.Windows.Forms.Label
    Friend WithEvents ClassTimer_Install As System.Windows.Forms.Button
    Friend WithEvents VIPTeleport_Install As System.Windows.Forms.Button
    Friend WithEvents ClassTimer_Label As System.Windows.Forms.Label
    Friend WithEvents VIPTeleport_Label As System.Windows.Forms.Label
    Friend WithEvents PallyPower_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents PallyPower_Install As System.Windows.Forms.Button
    Friend WithEvents Altoholic_Label As System.Windows.Forms.Label
    Friend WithEvents Altoholic_Install As System.Windows.Forms.Button
    Friend WithEvents Bartender_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents ClassTimer_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents VIPTeleport_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Recount_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Bagnon_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Quartz_Installed As System.Windows.Forms.CheckBox
    Friend WithEvents Recount_Install As System.Windows.Forms.Button
    Friend WithEvents Bagnon_Install As System.Windows.Forms.Button
    Friend WithEvents Quartz_Install As System.Windows.Forms.Button
    Friend WithEvents Recount_Label As System.Windows.Forms.Label
    Friend WithEvents Bagnon_Label As System.Windows.Forms.Label
    Friend WithEvents Quartz_Label As System.Windows.Forms.Label
End Class
