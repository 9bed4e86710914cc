Partial Class TBDSetup
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.MakeChanges = New System.Windows.Forms.Button
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RescanConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RunZephToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SetupTallaTecTellaviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GamingKeyboard = New System.Windows.Forms.GroupBox
        Me.NoGaming = New System.Windows.Forms.RadioButton
        Me.G19 = New System.Windows.Forms.RadioButton
        Me.G15 = New System.Windows.Forms.RadioButton
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.GearSwitcher_Off = New System.Windows.Forms.RadioButton
        Me.GearSwitcher_On = New System.Windows.Forms.RadioButton
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.BuffBar_Ignore = New System.Windows.Forms.RadioButton
        Me.BuffBar_Normal = New System.Windows.Forms.RadioButton
        Me.BuffBar_TallaTec = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.BuffText_Ignore = New System.Windows.Forms.RadioButton
        Me.BuffText_SmallTellavia = New System.Windows.Forms.RadioButton
        Me.BuffText_StandardTellavia = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.BuffIcon_Ignore = New System.Windows.Forms.RadioButton
        Me.BuffIcon_SmallTellavia = New System.Windows.Forms.RadioButton
        Me.BuffIcon_StandardTellavia = New System.Windows.Forms.RadioButton
        Me.OtherOptions = New System.Windows.Forms.TabPage
        Me.QuestTrackerChoice = New System.Windows.Forms.GroupBox
        Me.QuestTracker_Ignore = New System.Windows.Forms.RadioButton
        Me.QuestTracker_Default = New System.Windows.Forms.RadioButton
        Me.QuestTracker_Small = New System.Windows.Forms.RadioButton
        Me.BagsBank = New System.Windows.Forms.GroupBox
        Me.Bank_Ignore = New System.Windows.Forms.RadioButton
        Me.Bank_Small = New System.Windows.Forms.RadioButton
        Me.Bank_Large = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.AbilitiesStyle_Ignore = New System.Windows.Forms.RadioButton
        Me.AbilitiesStyle_Default = New System.Windows.Forms.RadioButton
        Me.AbilitiesStyle_Core = New System.Windows.Forms.RadioButton
        Me.AbilitiesStyle_Book = New System.Windows.Forms.RadioButton
        Me.Book = New System.Windows.Forms.GroupBox
        Me.QuestStyle_Ignore = New System.Windows.Forms.RadioButton
        Me.QuestStyle_Default = New System.Windows.Forms.RadioButton
        Me.QuestStyle_Core = New System.Windows.Forms.RadioButton
        Me.QuestStyle_Book = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Hotbar_Ignore = New System.Windows.Forms.RadioButton
        Me.HotBar_Default = New System.Windows.Forms.RadioButton
        Me.HotBar_40 = New System.Windows.Forms.RadioButton
        Me.HotBar_28 = New System.Windows.Forms.RadioButton
        Me.Crafting = New System.Windows.Forms.TabPage
        Me.SetupCraftingTab = New System.Windows.Forms.GroupBox
        Me.Craft_Ignore = New System.Windows.Forms.RadioButton
        Me.Craft_Default = New System.Windows.Forms.RadioButton
        Me.Craft_MaddyCraft = New System.Windows.Forms.RadioButton
        Me.Craft_MaddyCore = New System.Windows.Forms.RadioButton
        Me.TBDSetupTabs = New System.Windows.Forms.TabControl
        Me.MenuStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GamingKeyboard.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.OtherOptions.SuspendLayout()
        Me.QuestTrackerChoice.SuspendLayout()
        Me.BagsBank.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Book.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Crafting.SuspendLayout()
        Me.SetupCraftingTab.SuspendLayout()
        Me.TBDSetupTabs.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(381, 294)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MakeChanges
        '
        Me.MakeChanges.Location = New System.Drawing.Point(269, 294)
        Me.MakeChanges.Name = "MakeChanges"
        Me.MakeChanges.Size = New System.Drawing.Size(109, 23)
        Me.MakeChanges.TabIndex = 2
        Me.MakeChanges.Text = "Make Changes"
        Me.MakeChanges.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.ConfigurationToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(471, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ConfigurationToolStripMenuItem
        '
        Me.ConfigurationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RescanConfigurationToolStripMenuItem, Me.RunZephToolStripMenuItem, Me.SetupTallaTecTellaviaToolStripMenuItem})
        Me.ConfigurationToolStripMenuItem.Name = "ConfigurationToolStripMenuItem"
        Me.ConfigurationToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.ConfigurationToolStripMenuItem.Text = "Configuration"
        '
        'RescanConfigurationToolStripMenuItem
        '
        Me.RescanConfigurationToolStripMenuItem.Name = "RescanConfigurationToolStripMenuItem"
        Me.RescanConfigurationToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.RescanConfigurationToolStripMenuItem.Text = "Rescan Configuration"
        '
        'RunZephToolStripMenuItem
        '
        Me.RunZephToolStripMenuItem.Name = "RunZephToolStripMenuItem"
        Me.RunZephToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.RunZephToolStripMenuItem.Text = "Zephs Web Window Editor"
        '
        'SetupTallaTecTellaviaToolStripMenuItem
        '
        Me.SetupTallaTecTellaviaToolStripMenuItem.Enabled = False
        Me.SetupTallaTecTellaviaToolStripMenuItem.Name = "SetupTallaTecTellaviaToolStripMenuItem"
        Me.SetupTallaTecTellaviaToolStripMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.SetupTallaTecTellaviaToolStripMenuItem.Text = "Setup TallaTec Tellavia"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GamingKeyboard)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(440, 224)
        Me.TabPage3.TabIndex = 4
        Me.TabPage3.Text = "Misc"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GamingKeyboard
        '
        Me.GamingKeyboard.Controls.Add(Me.NoGaming)
        Me.GamingKeyboard.Controls.Add(Me.G19)
        Me.GamingKeyboard.Controls.Add(Me.G15)
        Me.GamingKeyboard.Location = New System.Drawing.Point(9, 9)
        Me.GamingKeyboard.Name = "GamingKeyboard"
        Me.GamingKeyboard.Size = New System.Drawing.Size(425, 44)
        Me.GamingKeyboard.TabIndex = 2
        Me.GamingKeyboard.TabStop = False
        Me.GamingKeyboard.Text = "Gaming Keyboard"
        '
        'NoGaming
        '
        Me.NoGaming.AutoSize = True
        Me.NoGaming.Location = New System.Drawing.Point(276, 20)
        Me.NoGaming.Name = "NoGaming"
        Me.NoGaming.Size = New System.Drawing.Size(95, 17)
        Me.NoGaming.TabIndex = 2
        Me.NoGaming.TabStop = True
        Me.NoGaming.Text = "Do Not Control"
        Me.NoGaming.UseVisualStyleBackColor = True
        '
        'G19
        '
        Me.G19.AutoSize = True
        Me.G19.Location = New System.Drawing.Point(168, 20)
        Me.G19.Name = "G19"
        Me.G19.Size = New System.Drawing.Size(89, 17)
        Me.G19.TabIndex = 1
        Me.G19.TabStop = True
        Me.G19.Text = "Logitech G19"
        Me.G19.UseVisualStyleBackColor = True
        '
        'G15
        '
        Me.G15.AutoSize = True
        Me.G15.Location = New System.Drawing.Point(7, 20)
        Me.G15.Name = "G15"
        Me.G15.Size = New System.Drawing.Size(120, 17)
        Me.G15.TabIndex = 0
        Me.G15.TabStop = True
        Me.G15.Text = "Logitech G15/G510"
        Me.G15.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GearSwitcher_Off)
        Me.GroupBox6.Controls.Add(Me.GearSwitcher_On)
        Me.GroupBox6.Location = New System.Drawing.Point(9, 64)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(424, 44)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Gear Switcher"
        '
        'GearSwitcher_Off
        '
        Me.GearSwitcher_Off.AutoSize = True
        Me.GearSwitcher_Off.Location = New System.Drawing.Point(168, 20)
        Me.GearSwitcher_Off.Name = "GearSwitcher_Off"
        Me.GearSwitcher_Off.Size = New System.Drawing.Size(109, 17)
        Me.GearSwitcher_Off.TabIndex = 1
        Me.GearSwitcher_Off.Text = "Gear Switcher Off"
        Me.GearSwitcher_Off.UseVisualStyleBackColor = True
        '
        'GearSwitcher_On
        '
        Me.GearSwitcher_On.AutoSize = True
        Me.GearSwitcher_On.Location = New System.Drawing.Point(7, 20)
        Me.GearSwitcher_On.Name = "GearSwitcher_On"
        Me.GearSwitcher_On.Size = New System.Drawing.Size(109, 17)
        Me.GearSwitcher_On.TabIndex = 0
        Me.GearSwitcher_On.Text = "Gear Switcher On"
        Me.GearSwitcher_On.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(440, 224)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Text = "Buff Windows"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.BuffBar_Ignore)
        Me.GroupBox7.Controls.Add(Me.BuffBar_Normal)
        Me.GroupBox7.Controls.Add(Me.BuffBar_TallaTec)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 102)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(427, 38)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Buff Bar"
        '
        'BuffBar_Ignore
        '
        Me.BuffBar_Ignore.AutoSize = True
        Me.BuffBar_Ignore.Location = New System.Drawing.Point(265, 15)
        Me.BuffBar_Ignore.Name = "BuffBar_Ignore"
        Me.BuffBar_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.BuffBar_Ignore.TabIndex = 2
        Me.BuffBar_Ignore.TabStop = True
        Me.BuffBar_Ignore.Text = "Do not control"
        Me.BuffBar_Ignore.UseVisualStyleBackColor = True
        '
        'BuffBar_Normal
        '
        Me.BuffBar_Normal.AutoSize = True
        Me.BuffBar_Normal.Location = New System.Drawing.Point(132, 15)
        Me.BuffBar_Normal.Name = "BuffBar_Normal"
        Me.BuffBar_Normal.Size = New System.Drawing.Size(97, 17)
        Me.BuffBar_Normal.TabIndex = 1
        Me.BuffBar_Normal.TabStop = True
        Me.BuffBar_Normal.Text = "Tellavia Buffer Bar"
        Me.BuffBar_Normal.UseVisualStyleBackColor = True
        '
        'BuffBar_TallaTec
        '
        Me.BuffBar_TallaTec.AutoSize = True
        Me.BuffBar_TallaTec.Location = New System.Drawing.Point(9, 15)
        Me.BuffBar_TallaTec.Name = "BuffBar_TallaTec"
        Me.BuffBar_TallaTec.Size = New System.Drawing.Size(93, 17)
        Me.BuffBar_TallaTec.TabIndex = 0
        Me.BuffBar_TallaTec.TabStop = True
        Me.BuffBar_TallaTec.Text = "TallaTec (Smaller)"
        Me.BuffBar_TallaTec.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.BuffText_Ignore)
        Me.GroupBox4.Controls.Add(Me.BuffText_SmallTellavia)
        Me.GroupBox4.Controls.Add(Me.BuffText_StandardTellavia)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 58)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(426, 38)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Text Buffs"
        '
        'BuffText_Ignore
        '
        Me.BuffText_Ignore.AutoSize = True
        Me.BuffText_Ignore.Location = New System.Drawing.Point(263, 15)
        Me.BuffText_Ignore.Name = "BuffText_Ignore"
        Me.BuffText_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.BuffText_Ignore.TabIndex = 2
        Me.BuffText_Ignore.TabStop = True
        Me.BuffText_Ignore.Text = "Do not control"
        Me.BuffText_Ignore.UseVisualStyleBackColor = True
        '
        'BuffText_SmallTellavia
        '
        Me.BuffText_SmallTellavia.AutoSize = True
        Me.BuffText_SmallTellavia.Location = New System.Drawing.Point(130, 15)
        Me.BuffText_SmallTellavia.Name = "BuffText_SmallTellavia"
        Me.BuffText_SmallTellavia.Size = New System.Drawing.Size(75, 17)
        Me.BuffText_SmallTellavia.TabIndex = 1
        Me.BuffText_SmallTellavia.Text = "Tellavia Small"
        Me.BuffText_SmallTellavia.UseVisualStyleBackColor = True
        '
        'BuffText_StandardTellavia
        '
        Me.BuffText_StandardTellavia.AutoSize = True
        Me.BuffText_StandardTellavia.Location = New System.Drawing.Point(7, 15)
        Me.BuffText_StandardTellavia.Name = "BuffText_StandardTellavia"
        Me.BuffText_StandardTellavia.Size = New System.Drawing.Size(93, 17)
        Me.BuffText_StandardTellavia.TabIndex = 0
        Me.BuffText_StandardTellavia.Text = "Tellavia Standard"
        Me.BuffText_StandardTellavia.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BuffIcon_Ignore)
        Me.GroupBox3.Controls.Add(Me.BuffIcon_SmallTellavia)
        Me.GroupBox3.Controls.Add(Me.BuffIcon_StandardTellavia)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(427, 44)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Icon Buffs"
        '
        'BuffIcon_Ignore
        '
        Me.BuffIcon_Ignore.AutoSize = True
        Me.BuffIcon_Ignore.Location = New System.Drawing.Point(263, 21)
        Me.BuffIcon_Ignore.Name = "BuffIcon_Ignore"
        Me.BuffIcon_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.BuffIcon_Ignore.TabIndex = 2
        Me.BuffIcon_Ignore.TabStop = True
        Me.BuffIcon_Ignore.Text = "Do not control"
        Me.BuffIcon_Ignore.UseVisualStyleBackColor = True
        '
        'BuffIcon_SmallTellavia
        '
        Me.BuffIcon_SmallTellavia.AutoSize = True
        Me.BuffIcon_SmallTellavia.Location = New System.Drawing.Point(130, 21)
        Me.BuffIcon_SmallTellavia.Name = "BuffIcon_SmallTellavia"
        Me.BuffIcon_SmallTellavia.Size = New System.Drawing.Size(75, 17)
        Me.BuffIcon_SmallTellavia.TabIndex = 1
        Me.BuffIcon_SmallTellavia.Text = "Tellavia Small"
        Me.BuffIcon_SmallTellavia.UseVisualStyleBackColor = True
        '
        'BuffIcon_StandardTellavia
        '
        Me.BuffIcon_StandardTellavia.AutoSize = True
        Me.BuffIcon_StandardTellavia.Location = New System.Drawing.Point(6, 21)
        Me.BuffIcon_StandardTellavia.Name = "BuffIcon_StandardTellavia"
        Me.BuffIcon_StandardTellavia.Size = New System.Drawing.Size(93, 17)
        Me.BuffIcon_StandardTellavia.TabIndex = 0
        Me.BuffIcon_StandardTellavia.Text = "Tellavia Standard"
        Me.BuffIcon_StandardTellavia.UseVisualStyleBackColor = True
        '
        'OtherOptions
        '
        Me.OtherOptions.Controls.Add(Me.QuestTrackerChoice)
        Me.OtherOptions.Controls.Add(Me.BagsBank)
        Me.OtherOptions.Controls.Add(Me.GroupBox2)
        Me.OtherOptions.Controls.Add(Me.Book)
        Me.OtherOptions.Location = New System.Drawing.Point(4, 22)
        Me.OtherOptions.Name = "OtherOptions"
        Me.OtherOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.OtherOptions.Size = New System.Drawing.Size(440, 224)
        Me.OtherOptions.TabIndex = 2
        Me.OtherOptions.Text = "Other Windows"
        Me.OtherOptions.UseVisualStyleBackColor = True
        '
        'QuestTrackerChoice
        '
        Me.QuestTrackerChoice.Controls.Add(Me.QuestTracker_Ignore)
        Me.QuestTrackerChoice.Controls.Add(Me.QuestTracker_Default)
        Me.QuestTrackerChoice.Controls.Add(Me.QuestTracker_Small)
        Me.QuestTrackerChoice.Location = New System.Drawing.Point(9, 162)
        Me.QuestTrackerChoice.Name = "QuestTrackerChoice"
        Me.QuestTrackerChoice.Size = New System.Drawing.Size(411, 38)
        Me.QuestTrackerChoice.TabIndex = 3
        Me.QuestTrackerChoice.TabStop = False
        Me.QuestTrackerChoice.Text = "Quest Tracker"
        '
        'QuestTracker_Ignore
        '
        Me.QuestTracker_Ignore.AutoSize = True
        Me.QuestTracker_Ignore.Location = New System.Drawing.Point(244, 15)
        Me.QuestTracker_Ignore.Name = "QuestTracker_Ignore"
        Me.QuestTracker_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.QuestTracker_Ignore.TabIndex = 2
        Me.QuestTracker_Ignore.TabStop = True
        Me.QuestTracker_Ignore.Text = "Do not control"
        Me.QuestTracker_Ignore.UseVisualStyleBackColor = True
        '
        'QuestTracker_Default
        '
        Me.QuestTracker_Default.AutoSize = True
        Me.QuestTracker_Default.Location = New System.Drawing.Point(123, 15)
        Me.QuestTracker_Default.Name = "QuestTracker_Default"
        Me.QuestTracker_Default.Size = New System.Drawing.Size(59, 17)
        Me.QuestTracker_Default.TabIndex = 1
        Me.QuestTracker_Default.Text = "Default"
        Me.QuestTracker_Default.UseVisualStyleBackColor = True
        '
        'QuestTracker_Small
        '
        Me.QuestTracker_Small.AutoSize = True
        Me.QuestTracker_Small.Location = New System.Drawing.Point(7, 15)
        Me.QuestTracker_Small.Name = "QuestTracker_Small"
        Me.QuestTracker_Small.Size = New System.Drawing.Size(84, 17)
        Me.QuestTracker_Small.TabIndex = 0
        Me.QuestTracker_Small.Text = "Small (TallaTec)"
        Me.QuestTracker_Small.UseVisualStyleBackColor = True
        '
        'BagsBank
        '
        Me.BagsBank.Controls.Add(Me.Bank_Ignore)
        Me.BagsBank.Controls.Add(Me.Bank_Small)
        Me.BagsBank.Controls.Add(Me.Bank_Large)
        Me.BagsBank.Location = New System.Drawing.Point(9, 107)
        Me.BagsBank.Name = "BagsBank"
        Me.BagsBank.Size = New System.Drawing.Size(414, 41)
        Me.BagsBank.TabIndex = 2
        Me.BagsBank.TabStop = False
        Me.BagsBank.Text = "Bags/Bank Size"
        '
        'Bank_Ignore
        '
        Me.Bank_Ignore.AutoSize = True
        Me.Bank_Ignore.Location = New System.Drawing.Point(244, 17)
        Me.Bank_Ignore.Name = "Bank_Ignore"
        Me.Bank_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.Bank_Ignore.TabIndex = 2
        Me.Bank_Ignore.TabStop = True
        Me.Bank_Ignore.Text = "Do not control"
        Me.Bank_Ignore.UseVisualStyleBackColor = True
        '
        'Bank_Small
        '
        Me.Bank_Small.AutoSize = True
        Me.Bank_Small.Location = New System.Drawing.Point(124, 17)
        Me.Bank_Small.Name = "Bank_Small"
        Me.Bank_Small.Size = New System.Drawing.Size(50, 17)
        Me.Bank_Small.TabIndex = 1
        Me.Bank_Small.Text = "Small"
        Me.Bank_Small.UseVisualStyleBackColor = True
        '
        'Bank_Large
        '
        Me.Bank_Large.AutoSize = True
        Me.Bank_Large.Location = New System.Drawing.Point(7, 17)
        Me.Bank_Large.Name = "Bank_Large"
        Me.Bank_Large.Size = New System.Drawing.Size(52, 17)
        Me.Bank_Large.TabIndex = 0
        Me.Bank_Large.Text = "Large"
        Me.Bank_Large.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.AbilitiesStyle_Ignore)
        Me.GroupBox2.Controls.Add(Me.AbilitiesStyle_Default)
        Me.GroupBox2.Controls.Add(Me.AbilitiesStyle_Core)
        Me.GroupBox2.Controls.Add(Me.AbilitiesStyle_Book)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 55)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(414, 40)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Abilities Window"
        '
        'AbilitiesStyle_Ignore
        '
        Me.AbilitiesStyle_Ignore.AutoSize = True
        Me.AbilitiesStyle_Ignore.Location = New System.Drawing.Point(325, 17)
        Me.AbilitiesStyle_Ignore.Name = "AbilitiesStyle_Ignore"
        Me.AbilitiesStyle_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.AbilitiesStyle_Ignore.TabIndex = 3
        Me.AbilitiesStyle_Ignore.TabStop = True
        Me.AbilitiesStyle_Ignore.Text = "Do not control"
        Me.AbilitiesStyle_Ignore.UseVisualStyleBackColor = True
        '
        'AbilitiesStyle_Default
        '
        Me.AbilitiesStyle_Default.AutoSize = True
        Me.AbilitiesStyle_Default.Location = New System.Drawing.Point(244, 16)
        Me.AbilitiesStyle_Default.Name = "AbilitiesStyle_Default"
        Me.AbilitiesStyle_Default.Size = New System.Drawing.Size(59, 17)
        Me.AbilitiesStyle_Default.TabIndex = 2
        Me.AbilitiesStyle_Default.Text = "Default"
        Me.AbilitiesStyle_Default.UseVisualStyleBackColor = True
        '
        'AbilitiesStyle_Core
        '
        Me.AbilitiesStyle_Core.AutoSize = True
        Me.AbilitiesStyle_Core.Location = New System.Drawing.Point(124, 17)
        Me.AbilitiesStyle_Core.Name = "AbilitiesStyle_Core"
        Me.AbilitiesStyle_Core.Size = New System.Drawing.Size(90, 17)
        Me.AbilitiesStyle_Core.TabIndex = 1
        Me.AbilitiesStyle_Core.Text = "Core3UI Style"
        Me.AbilitiesStyle_Core.UseVisualStyleBackColor = True
        '
        'AbilitiesStyle_Book
        '
        Me.AbilitiesStyle_Book.AutoSize = True
        Me.AbilitiesStyle_Book.Location = New System.Drawing.Point(7, 17)
        Me.AbilitiesStyle_Book.Name = "AbilitiesStyle_Book"
        Me.AbilitiesStyle_Book.Size = New System.Drawing.Size(76, 17)
        Me.AbilitiesStyle_Book.TabIndex = 0
        Me.AbilitiesStyle_Book.Text = "Book Style"
        Me.AbilitiesStyle_Book.UseVisualStyleBackColor = True
        '
        'Book
        '
        Me.Book.Controls.Add(Me.QuestStyle_Ignore)
        Me.Book.Controls.Add(Me.QuestStyle_Default)
        Me.Book.Controls.Add(Me.QuestStyle_Core)
        Me.Book.Controls.Add(Me.QuestStyle_Book)
        Me.Book.Location = New System.Drawing.Point(9, 11)
        Me.Book.Name = "Book"
        Me.Book.Size = New System.Drawing.Size(415, 37)
        Me.Book.TabIndex = 0
        Me.Book.TabStop = False
        Me.Book.Text = "Quest Log (Journal)"
        '
        'QuestStyle_Ignore
        '
        Me.QuestStyle_Ignore.AutoSize = True
        Me.QuestStyle_Ignore.Location = New System.Drawing.Point(325, 14)
        Me.QuestStyle_Ignore.Name = "QuestStyle_Ignore"
        Me.QuestStyle_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.QuestStyle_Ignore.TabIndex = 3
        Me.QuestStyle_Ignore.TabStop = True
        Me.QuestStyle_Ignore.Text = "Do not control"
        Me.QuestStyle_Ignore.UseVisualStyleBackColor = True
        '
        'QuestStyle_Default
        '
        Me.QuestStyle_Default.AutoSize = True
        Me.QuestStyle_Default.Location = New System.Drawing.Point(244, 14)
        Me.QuestStyle_Default.Name = "QuestStyle_Default"
        Me.QuestStyle_Default.Size = New System.Drawing.Size(59, 17)
        Me.QuestStyle_Default.TabIndex = 2
        Me.QuestStyle_Default.Text = "Default"
        Me.QuestStyle_Default.UseVisualStyleBackColor = True
        '
        'QuestStyle_Core
        '
        Me.QuestStyle_Core.AutoSize = True
        Me.QuestStyle_Core.Location = New System.Drawing.Point(123, 14)
        Me.QuestStyle_Core.Name = "QuestStyle_Core"
        Me.QuestStyle_Core.Size = New System.Drawing.Size(90, 17)
        Me.QuestStyle_Core.TabIndex = 1
        Me.QuestStyle_Core.Text = "Core3UI Style"
        Me.QuestStyle_Core.UseVisualStyleBackColor = True
        '
        'QuestStyle_Book
        '
        Me.QuestStyle_Book.AutoSize = True
        Me.QuestStyle_Book.Location = New System.Drawing.Point(7, 14)
        Me.QuestStyle_Book.Name = "QuestStyle_Book"
        Me.QuestStyle_Book.Size = New System.Drawing.Size(76, 17)
        Me.QuestStyle_Book.TabIndex = 0
        Me.QuestStyle_Book.Text = "Book Style"
        Me.QuestStyle_Book.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(440, 224)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Hot Bars"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Hotbar_Ignore)
        Me.GroupBox1.Controls.Add(Me.HotBar_Default)
        Me.GroupBox1.Controls.Add(Me.HotBar_40)
        Me.GroupBox1.Controls.Add(Me.HotBar_28)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(420, 106)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Select Hotbar Size"
        '
        'Hotbar_Ignore
        '
        Me.Hotbar_Ignore.AutoSize = True
        Me.Hotbar_Ignore.Location = New System.Drawing.Point(242, 83)
        Me.Hotbar_Ignore.Name = "Hotbar_Ignore"
        Me.Hotbar_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.Hotbar_Ignore.TabIndex = 3
        Me.Hotbar_Ignore.TabStop = True
        Me.Hotbar_Ignore.Text = "Do not control"
        Me.Hotbar_Ignore.UseVisualStyleBackColor = True
        '
        'HotBar_Default
        '
        Me.HotBar_Default.AutoSize = True
        Me.HotBar_Default.Location = New System.Drawing.Point(7, 83)
        Me.HotBar_Default.Name = "HotBar_Default"
        Me.HotBar_Default.Size = New System.Drawing.Size(94, 17)
        Me.HotBar_Default.TabIndex = 2
        Me.HotBar_Default.Text = "Default (35 px)"
        Me.HotBar_Default.UseVisualStyleBackColor = True
        '
        'HotBar_40
        '
        Me.HotBar_40.AutoSize = True
        Me.HotBar_40.Location = New System.Drawing.Point(7, 44)
        Me.HotBar_40.Name = "HotBar_40"
        Me.HotBar_40.Size = New System.Drawing.Size(131, 17)
        Me.HotBar_40.TabIndex = 1
        Me.HotBar_40.Text = "Large Hot Bars (40 px)"
        Me.HotBar_40.UseVisualStyleBackColor = True
        '
        'HotBar_28
        '
        Me.HotBar_28.AutoSize = True
        Me.HotBar_28.Location = New System.Drawing.Point(7, 20)
        Me.HotBar_28.Name = "HotBar_28"
        Me.HotBar_28.Size = New System.Drawing.Size(125, 17)
        Me.HotBar_28.TabIndex = 0
        Me.HotBar_28.Text = "Small Hotbars (28 px)"
        Me.HotBar_28.UseVisualStyleBackColor = True
        '
        'Crafting
        '
        Me.Crafting.Controls.Add(Me.SetupCraftingTab)
        Me.Crafting.Location = New System.Drawing.Point(4, 22)
        Me.Crafting.Name = "Crafting"
        Me.Crafting.Padding = New System.Windows.Forms.Padding(3)
        Me.Crafting.Size = New System.Drawing.Size(440, 224)
        Me.Crafting.TabIndex = 0
        Me.Crafting.Text = "Crafting"
        Me.Crafting.UseVisualStyleBackColor = True
        '
        'SetupCraftingTab
        '
        Me.SetupCraftingTab.Controls.Add(Me.Craft_Ignore)
        Me.SetupCraftingTab.Controls.Add(Me.Craft_Default)
        Me.SetupCraftingTab.Controls.Add(Me.Craft_MaddyCraft)
        Me.SetupCraftingTab.Controls.Add(Me.Craft_MaddyCore)
        Me.SetupCraftingTab.Location = New System.Drawing.Point(7, 17)
        Me.SetupCraftingTab.Name = "SetupCraftingTab"
        Me.SetupCraftingTab.Size = New System.Drawing.Size(416, 87)
        Me.SetupCraftingTab.TabIndex = 0
        Me.SetupCraftingTab.TabStop = False
        Me.SetupCraftingTab.Text = "Select Crafting Windows"
        '
        'Craft_Ignore
        '
        Me.Craft_Ignore.AutoSize = True
        Me.Craft_Ignore.Location = New System.Drawing.Point(272, 68)
        Me.Craft_Ignore.Name = "Craft_Ignore"
        Me.Craft_Ignore.Size = New System.Drawing.Size(92, 17)
        Me.Craft_Ignore.TabIndex = 3
        Me.Craft_Ignore.TabStop = True
        Me.Craft_Ignore.Text = "Do not control"
        Me.Craft_Ignore.UseVisualStyleBackColor = True
        '
        'Craft_Default
        '
        Me.Craft_Default.AutoSize = True
        Me.Craft_Default.Location = New System.Drawing.Point(7, 67)
        Me.Craft_Default.Name = "Craft_Default"
        Me.Craft_Default.Size = New System.Drawing.Size(59, 17)
        Me.Craft_Default.TabIndex = 2
        Me.Craft_Default.Text = "Default"
        Me.Craft_Default.UseVisualStyleBackColor = True
        '
        'Craft_MaddyCraft
        '
        Me.Craft_MaddyCraft.AutoSize = True
        Me.Craft_MaddyCraft.Location = New System.Drawing.Point(7, 44)
        Me.Craft_MaddyCraft.Name = "Craft_MaddyCraft"
        Me.Craft_MaddyCraft.Size = New System.Drawing.Size(103, 17)
        Me.Craft_MaddyCraft.TabIndex = 1
        Me.Craft_MaddyCraft.Text = "MaddyCraft 2.12"
        Me.Craft_MaddyCraft.UseVisualStyleBackColor = True
        '
        'Craft_MaddyCore
        '
        Me.Craft_MaddyCore.AutoSize = True
        Me.Craft_MaddyCore.Location = New System.Drawing.Point(7, 20)
        Me.Craft_MaddyCore.Name = "Craft_MaddyCore"
        Me.Craft_MaddyCore.Size = New System.Drawing.Size(79, 17)
        Me.Craft_MaddyCore.TabIndex = 0
        Me.Craft_MaddyCore.Text = "MaddyCore"
        Me.Craft_MaddyCore.UseVisualStyleBackColor = True
        '
        'TBDSetupTabs
        '
        Me.TBDSetupTabs.Controls.Add(Me.Crafting)
        Me.TBDSetupTabs.Controls.Add(Me.TabPage2)
        Me.TBDSetupTabs.Controls.Add(Me.OtherOptions)
        Me.TBDSetupTabs.Controls.Add(Me.TabPage1)
        Me.TBDSetupTabs.Controls.Add(Me.TabPage3)
        Me.TBDSetupTabs.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TBDSetupTabs.Location = New System.Drawing.Point(12, 32)
        Me.TBDSetupTabs.Name = "TBDSetupTabs"
        Me.TBDSetupTabs.SelectedIndex = 0
        Me.TBDSetupTabs.Size = New System.Drawing.Size(448, 250)
        Me.TBDSetupTabs.TabIndex = 0
        '
        'TBDSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(471, 341)
        Me.Controls.Add(Me.MakeChanges)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TBDSetupTabs)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "TBDSetup"
        Me.Text = "IxvoVex"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GamingKeyboard.ResumeLayout(False)
        Me.GamingKeyboard.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.OtherOptions.ResumeLayout(False)
        Me.QuestTrackerChoice.ResumeLayout(False)
        Me.QuestTrackerChoice.PerformLayout()
        Me.BagsBank.ResumeLayout(False)
        Me.BagsBank.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Book.ResumeLayout(False)
        Me.Book.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Crafting.ResumeLayout(False)
        Me.SetupCraftingTab.ResumeLayout(False)
        Me.SetupCraftingTab.PerformLayout()
        Me.TBDSetupTabs.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
