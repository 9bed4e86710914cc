' Checks that the install is usable, backs up the index file, and then fills the option fields and
' radio buttons. It fills them either from a saved config file or from the window entries found in
' the index text. Shared fields connect the steps: IndexFile and ConfigFile hold file text, and
' strings such as IconBuffs and HotBarType hold each option. ReadCurrentConfiguration or
' ReadConfigFile must set those strings before CreateConfigFile writes them out and lists the ones
' left as "Ignore". Every option is found by case-insensitive substring search, so the order of
' each If chain decides which value wins when several markers are present. Menu handlers rescan
' the index, show the version and start an editor program from the working directory.
Partial Public Class TBDSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Problem is only ever set to True in this method, so a Problem value already True when the
    ''' form loads also stops the load here.
    ''' </summary>
    Private Sub TBDSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim IndexBackupName As String
        ' The backup name puts "Backup_" in front of the whole index name, so "Index.xml" gives
        ' "Backup_Index.xml".
        IndexBackupName = "Backup_" & IndexFileName
        If Not TellaviaExists Then
            Problem = True
        End If

        If Not FileIO.FileSystem.FileExists(IndexFileName) Then
            Problem = True
        End If

        ' HoustonThereIsAProblem closes the form, and Exit Sub keeps Load from reading files that
        ' may be missing.
        If Problem = True Then
            HoustonThereIsAProblem()
            Exit Sub
        End If

        Dim CopyIndex As String
        ' On a first run with no backup, the copy is made without asking. Otherwise the user
        ' answers up to two prompts.
        If Not FileIO.FileSystem.FileExists(IndexBackupName) Then
            FileIO.FileSystem.CopyFile(IndexFileName, IndexBackupName)
        Else
            ' Cancel here skips the backup step entirely and keeps the old backup as it is.
            CopyIndex = MsgBox("Index.xml file is present, ready to modify windows.  Do you wish to make a backup copy and overwrite existing backup?", _
                                       MsgBoxStyle.OkCancel, "IxvoVex")
            If CopyIndex = vbOK Then
                If FileIO.FileSystem.FileExists(IndexBackupName) Then
                    CopyIndex = MsgBox("Backup file name exists, do you wish to overwrite? Choosing not to overwrite will have no backup made", _
                                               MsgBoxStyle.OkCancel, "Overwrite Warning")
                    If CopyIndex = vbOK Then
                        ' The old backup is deleted first because CopyFile without an overwrite
                        ' flag raises an exception when the target already exists.
                        FileIO.FileSystem.DeleteFile(IndexBackupName)
                    End If
                End If
                ' Declining the overwrite keeps the old backup, and Load goes on to read the index.
                If CopyIndex = vbOK Then
                    ' CopyIndex still holds the answer to the second prompt at this point, so the
                    ' copy runs only after both prompts get OK.
                    FileIO.FileSystem.CopyFile(IndexFileName, IndexBackupName)
                End If
            End If
        End If


        ' The index text is read once, here, after any backup. ReadCurrentConfiguration and the
        ' rescan menu both search this in-memory copy, so changes made to the file later are not
        ' seen until the form loads again.
        IndexFile = My.Computer.FileSystem.ReadAllText(IndexFileName)

        If FileIO.FileSystem.FileExists(ConfigFileName) Then
            ConfigFile = My.Computer.FileSystem.ReadAllText(ConfigFileName)
            ' This is a case-insensitive substring test anywhere in the file. For example, a
            ' Version of "1.2" passes on a file that holds "1.25". ReadConfigFile then compares
            ' the second line exactly.
            If InStr(ConfigFile, Version, CompareMethod.Text) <> 0 Then
                ReadConfigFile()
                ' Returning here skips the creation message and CheckVGClientFile, so the game
                ' client file is checked only when a config was just built from the index.
                Exit Sub
            End If
        End If
        ' The order matters: the index scan must set the option strings before CreateConfigFile
        ' writes them.
        ReadCurrentConfiguration()
        CreateConfigFile()
        MsgBox("Configuration file is created, please double check all settings before making changes.",
               MsgBoxStyle.OkOnly, "Configuration Written")
        CheckVGClientFile()

    End Sub
    ''' <summary>
    ''' Only shows messages. It changes no files and no fields, and it returns after the first
    ''' problem it finds.
    ''' </summary>
    Private Sub CheckVGClientFile()
        'Instructions to properly set up folder structure.
        Dim ActiveUI As String
        Dim VGClientFileName As String
        Dim VGClientFile As String
        ' TallaTecParentPath must end with a backslash, since "bin\" is appended directly. For
        ' example, "C:\Game\" gives "C:\Game\bin\VGClient.ini".
        VGClientFileName = TallaTecParentPath & "bin\VGClient.ini"
        ActiveUI = "ShellName=TellaviaUI"
        ' The OkCancel result is not read, so both buttons just end the check.
        If Not FileIO.FileSystem.FileExists(VGClientFileName) Then
            MsgBox("It does not appear then configuration file for the game is present, " &
                   "please run the game and exit to create this file.", MsgBoxStyle.OkCancel)
            Exit Sub
        End If
        VGClientFile = My.Computer.FileSystem.ReadAllText(VGClientFileName)
        ' Case-insensitive substring search, so "ShellName=TellaviaUI" on any line of the file
        ' counts as found.
        If InStr(VGClientFile, ActiveUI, CompareMethod.Text) = 0 Then
            MsgBox("It does not appear that TellaviaUI is the default UI for this installation, " &
                   "please read instructions on how to change the VGClient.ini file.", MsgBoxStyle.OkCancel, "TallaTec TellaviaUI Setup")
            Exit Sub
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox("IxvoVex v." & Version,
               MsgBoxStyle.OkCancel, "About")
    End Sub

    ''' <summary>
    ''' Closes the form without stopping the caller, so Load exits right after calling this.
    ''' </summary>
    Private Sub HoustonThereIsAProblem()
        MsgBox("There is a problem with the TallaTec Tellavia install, files are bad or missing.  Please reinstall TallaTec Tellavia and rerun setup",
               MsgBoxStyle.OkCancel, "Error")
        Me.Close()
    End Sub

    ''' <summary>
    ''' Setting Checked from code also raises this event, so loading an Ignore value from the index
    ''' or the config shows the warning. Unchecking leaves CraftingType alone, since the other
    ''' crafting options set it on MouseClick or in the code that checks them.
    ''' </summary>
    Private Sub Craft_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Craft_Ignore.CheckedChanged
        If (Craft_Ignore.Checked) Then
            CraftingType = "Ignore"
            NoChangeWarning("Crafting Windows")
        End If
    End Sub

    ''' <summary>
    ''' Unlike Craft_Ignore, this sets HotBarType to "Ignore" on both checking and unchecking. Code
    ''' that sets a hotbar value must run after this event for that value to stay.
    ''' </summary>
    Private Sub Hotbar_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Hotbar_Ignore.CheckedChanged
        HotBarType = "Ignore"
        If (Hotbar_Ignore.Checked) Then
            NoChangeWarning("Hot Bars")
        End If
    End Sub
    ''' <summary>
    ''' Writes the current option strings to the config file and then lists the options left as
    ''' "Ignore". The layout is: a title on the first line, Version on the second, the two paths
    ''' next, then "Key:Value" lines that ReadConfigFile finds by substring.
    ''' </summary>
    Private Sub CreateConfigFile()
        Dim EndLine As String
        EndLine = vbCrLf
        If FileIO.FileSystem.FileExists(ConfigFileName) Then
            FileIO.FileSystem.DeleteFile(ConfigFileName)
        End If
        ' Refreshes the path fields just before they are written to the third and fourth lines of
        ' the file.
        FindTallaTecPath()
        ConfigFile = "TallaTec Tellavia UI Configuration"
        ' Version must stay on the second line, since ReadConfigFile reads exactly two lines and
        ' compares the second.
        ConfigFile = ConfigFile & EndLine & Version
        ConfigFile = ConfigFile & EndLine & TallaTecPath
        ConfigFile = ConfigFile & EndLine & TallaTecParentPath
        ConfigFile = ConfigFile & EndLine & "IconBuffs:" & IconBuffs
        ConfigFile = ConfigFile & EndLine & "TextBuffs:" & TextBuffs
        ConfigFile = ConfigFile & EndLine & "CraftingType:" & CraftingType
        ConfigFile = ConfigFile & EndLine & "HotBarType:" & HotBarType
        ConfigFile = ConfigFile & EndLine & "QuestLogType:" & QuestLogType
        ConfigFile = ConfigFile & EndLine & "AbilitiesType:" & AbilitiesType
        ' Each key text must match the prefix that ReadConfigFile searches for. For example, a
        ' BankSize of "Large" is written as "BankSize:Large".
        ConfigFile = ConfigFile & EndLine & "BankSize:" & BankSize
        ConfigFile = ConfigFile & EndLine & "QuestTracker:" & QuestTracker
        ' GearSwitch is written but has no Ignore check in the list below.
        ConfigFile = ConfigFile & EndLine & "GearSwitch:" & GearSwitch
        ConfigFile = ConfigFile & EndLine & "GamingKey:" & GamingKey
        ConfigFile = ConfigFile & EndLine & "BuffBar:" & BuffBar
        ConfigFile = ConfigFile & EndLine
        FileIO.FileSystem.WriteAllText(ConfigFileName, ConfigFile, False)

        Dim NotChanged As String
        ' Both are reset on every call, so repeated rescans do not pile up names. With only
        ' IconBuffs and HotBarType set to "Ignore", IgnoredString ends as ", Icon Buffs, Hotbars".
        SomethingIgnored = False
        IgnoredString = ""
        If IconBuffs = "Ignore" Then
            SomethingIgnored = True
            ' Assigning instead of appending works only because this is the first check after the
            ' reset. A check added above it would lose its text.
            IgnoredString = ", Icon Buffs"
        End If
        If TextBuffs = "Ignore" Then
            IgnoredString = IgnoredString & ", Text Buffs"
            SomethingIgnored = True
        End If
        If CraftingType = "Ignore" Then
            SomethingIgnored = True
            IgnoredString = IgnoredString & ", Crafting"
        End If
        If HotBarType = "Ignore" Then
            IgnoredString = IgnoredString & ", Hotbars"
            SomethingIgnored = True
        End If
        If QuestLogType = "Ignore" Then
            IgnoredString = IgnoredString & ", Quest Log"
            SomethingIgnored = True
        End If
        If AbilitiesType = "Ignore" Then
            IgnoredString = IgnoredString & ", Abilities Window"
            SomethingIgnored = True
        End If
        If BankSize = "Ignore" Then
            IgnoredString = IgnoredString & ", Bank & Bags Window"
            SomethingIgnored = True
        End If
        If QuestTracker = "Ignore" Then
            IgnoredString = IgnoredString & ", Quest Tracker"
            SomethingIgnored = True
        End If
        If GamingKey = "Ignore" Then
            IgnoredString = IgnoredString & ", Gaming Keyboard"
            SomethingIgnored = True
        End If
        If BuffBar = "Ignore" Then
            IgnoredString = IgnoredString & ", Tellavia Buffer Bar"
            SomethingIgnored = True
        End If

        If SomethingIgnored Then
            NotChanged = "Some windows and/or options you have chosen to ignore.  " &
                "The following windows will not use any from TallaTec Tellavia"
            ' Each name starts with ", ", so the list follows the fixed sentence directly.
            NotChanged = NotChanged & IgnoredString
            NotChanged = NotChanged & ". If this does not appear to be right, " &
                "please go back through setup and make changes again."
            MsgBox(NotChanged, MsgBoxStyle.OkCancel, "Some Windows not Changed")
        End If

    End Sub
    ''' <summary>
    ''' Restores the options from ConfigFile, which Load has already read. When the second line
    ''' differs from Version, the config is rebuilt from the index first. CreateConfigFile assigns
    ''' ConfigFile, so the parsing below then reads the newly written text.
    ''' </summary>
    Private Sub ReadConfigFile() 'Use a config File
        Dim CheckLine As String
        Dim WhichLine As Integer
        Dim ConfigReader As System.IO.StreamReader
        ConfigReader = My.Computer.FileSystem.OpenTextFileReader(ConfigFileName)

        'read second line to see if we match with VERSION number
        For WhichLine = 1 To 2
            ' The loop keeps only the second line in CheckLine, and that is the line
            ' CreateConfigFile fills with Version.
            CheckLine = ConfigReader.ReadLine
        Next
        ' The reader is closed before CreateConfigFile may delete and rewrite the same file, which
        ' an open reader would keep locked.
        ConfigReader.Close()

        ' This is an exact comparison of the whole line. A file holding "1.25" passes Load's
        ' substring test for "1.2" but is rebuilt here.
        If CheckLine <> Version Then
            MsgBox("Incorrect Version detected, Configuration file will be recreated.  Be sure to check settings once complete.", _
                   MsgBoxStyle.OkOnly, "Incorrect Version")
            ReadCurrentConfiguration()
            CreateConfigFile()
            MsgBox("Configuration file is created, please double check all settings before making changes.",
                   MsgBoxStyle.OkOnly, "Configuration Written")
        End If

        'Read Buff Configuration
        If InStr(ConfigFile, "IconBuffs:Small", CompareMethod.Text) <> 0 Then
            ' The first matching key wins. A missing or unreadable key falls to the Else branch
            ' and sets "Ignore" with its radio button.
            IconBuffs = "Small"
            BuffIcon_SmallTellavia.Checked = True
        ElseIf InStr(ConfigFile, "IconBuffs:Standard", CompareMethod.Text) <> 0 Then
            IconBuffs = "Standard"
            BuffIcon_StandardTellavia.Checked = True
        Else
            IconBuffs = "Ignore"
            BuffIcon_Ignore.Checked = True
        End If

        If InStr(ConfigFile, "TextBuffs:Small", CompareMethod.Text) <> 0 Then
            TextBuffs = "Small"
            BuffText_SmallTellavia.Checked = True
        ElseIf InStr(ConfigFile, "TextBuffs:Standard", CompareMethod.Text) <> 0 Then
            TextBuffs = "Standard"
            BuffText_StandardTellavia.Checked = True
        Else
            TextBuffs = "Ignore"
            BuffText_Ignore.Checked = True
        End If

        ' Each test includes the key and the colon, so "MaddyCore" and "MaddyCraft" cannot match
        ' each other's lines.
        If InStr(ConfigFile, "CraftingType:MaddyCore", CompareMethod.Text) <> 0 Then
            CraftingType = "MaddyCore"
            Craft_MaddyCore.Checked = True
        ElseIf InStr(ConfigFile, "CraftingType:MaddyCraft", CompareMethod.Text) <> 0 Then
            CraftingType = "MaddyCraft"
            Craft_MaddyCraft.Checked = True
        ElseIf InStr(ConfigFile, "CraftingType:Default", CompareMethod.Text) <> 0 Then
            CraftingType = "Default"
            Craft_Default.Checked = True
        Else
            CraftingType = "Ignore"
            Craft_Ignore.Checked = True
        End If

        If InStr(ConfigFile, "HotBarType:28", CompareMethod.Text) <> 0 Then
            ' Substring matching also takes longer values. For example, "HotBarType:28" would
            ' match a line reading "HotBarType:280".
            HotBarType = "28"
            HotBar_28.Checked = True
        ElseIf InStr(ConfigFile, "HotBarType:40", CompareMethod.Text) <> 0 Then
            HotBarType = "40"
            HotBar_40.Checked = True
        ElseIf InStr(ConfigFile, "HotBarType:Default", CompareMethod.Text) <> 0 Then
            HotBarType = "Default"
            HotBar_Default.Checked = True
        Else
            HotBarType = "Ignore"
            Hotbar_Ignore.Checked = True
        End If

        If InStr(ConfigFile, "QuestLogType:Book", CompareMethod.Text) <> 0 Then
            QuestLogType = "Book"
            QuestStyle_Book.Checked = True
        ElseIf InStr(ConfigFile, "QuestLogType:Core", CompareMethod.Text) <> 0 Then
            QuestLogType = "Core"
            QuestStyle_Core.Checked = True
        ElseIf InStr(ConfigFile, "QuestLogType:Default", CompareMethod.Text) <> 0 Then
            QuestLogType = "Default"
            QuestStyle_Default.Checked = True
        Else
            QuestLogType = "Ignore"
            QuestStyle_Ignore.Checked = True
        End If

        If InStr(ConfigFile, "AbilitiesType:Book", CompareMethod.Text) <> 0 Then
            AbilitiesType = "Book"
            AbilitiesStyle_Book.Checked = True
        ElseIf InStr(ConfigFile, "AbilitiesType:Core", CompareMethod.Text) <> 0 Then
            AbilitiesType = "Core"
            AbilitiesStyle_Core.Checked = True
        ElseIf InStr(ConfigFile, "AbilitiesType:Default", CompareMethod.Text) <> 0 Then
            AbilitiesType = "Default"
            AbilitiesStyle_Default.Checked = True
        Else
            AbilitiesType = "Ignore"
            AbilitiesStyle_Ignore.Checked = True
        End If

        If InStr(ConfigFile, "BankSize:Small", CompareMethod.Text) <> 0 Then
            BankSize = "Small"
            Bank_Small.Checked = True
        ElseIf InStr(ConfigFile, "BankSize:Large", CompareMethod.Text) <> 0 Then
            BankSize = "Large"
            Bank_Large.Checked = True
        Else
            BankSize = "Ignore"
            Bank_Ignore.Checked = True
        End If

        'Read Quest Tracker Configuration
        If InStr(ConfigFile, "QuestTracker:Default", CompareMethod.Text) <> 0 Then
            QuestTracker = "Default"
            QuestTracker_Default.Checked = True
        ElseIf InStr(ConfigFile, "QuestTracker:Small", CompareMethod.Text) <> 0 Then
            QuestTracker = "Small"
            QuestTracker_Small.Checked = True
        Else
            QuestTracker = "Ignore"
            QuestTracker_Ignore.Checked = True
        End If

        'Read GearSwitcher Configuration
        If InStr(ConfigFile, "GearSwitch:On", CompareMethod.Text) <> 0 Then
            ' GearSwitch has no Ignore fallback. When neither key is found, it keeps its earlier
            ' value, no radio button is set, and only Unknown is flagged.
            GearSwitch = "On"
            GearSwitcher_On.Checked = True
        ElseIf InStr(ConfigFile, "GearSwitch:Off", CompareMethod.Text) <> 0 Then
            GearSwitch = "Off"
            GearSwitcher_Off.Checked = True
        Else
            Unknown = True
        End If

        If InStr(ConfigFile, "GamingKey:G15", CompareMethod.Text) <> 0 Then
            ' G15 is tested first, so it wins if both keys are present.
            GamingKey = "G15"
            G15.Checked = True
        ElseIf InStr(ConfigFile, "GamingKey:G19", CompareMethod.Text) <> 0 Then
            GamingKey = "G19"
            G19.Checked = True
        Else
            GamingKey = "Ignore"
            NoGaming.Checked = True
        End If

        If InStr(ConfigFile, "BuffBar:TallaTec", CompareMethod.Text) <> 0 Then
            BuffBar = "TallaTec"
            BuffBar_TallaTec.Checked = True
        ElseIf InStr(ConfigFile, "BuffBar:Normal", CompareMethod.Text) <> 0 Then
            BuffBar = "Normal"
            BuffBar_Normal.Checked = True
        Else
            BuffBar = "Ignore"
            BuffBar_Ignore.Checked = True
        End If

    End Sub
    ''' <summary>
    ''' Sets each option from which window entry IndexFile contains, and checks the matching radio
    ''' button. Every test matches the full entry text, including the quotes and "/&gt;", so an
    ''' entry written with other spacing or attributes is not found and the option falls through.
    ''' </summary>
    Private Sub ReadCurrentConfiguration()
        'This routine is to build the configuration file based upon the existing
        'installation of Tellavia.  This should also be the place where an error code
        'is set to let the user know there is a problem with the installation.

        FindTallaTecPath()

        ' The "_16" entry is tested before the plain one, so an index listing both gives "Small".
        If (InStr(IndexFile, "<Window filename=""Tellavia_IconTargetBuffs_16.xml""/>", CompareMethod.Text) <> 0) Then
            IconBuffs = "Small"
            BuffIcon_SmallTellavia.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_IconTargetBuffs.xml""/>", CompareMethod.Text) <> 0) Then
            IconBuffs = "Standard"
            BuffIcon_StandardTellavia.Checked = True
        Else
            IconBuffs = "Ignore"
            BuffIcon_Ignore.Checked = True
        End If

        If (InStr(IndexFile, "<Window filename=""Tellavia_TextBuffsUp_16.xml""/>", CompareMethod.Text) <> 0) Then
            TextBuffs = "Small"
            BuffText_SmallTellavia.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_TextBuffsUp.xml""/>", CompareMethod.Text) <> 0) Then
            TextBuffs = "Standard"
            BuffText_StandardTellavia.Checked = True
        Else
            TextBuffs = "Ignore"
            BuffText_Ignore.Checked = True
        End If

        ' When the index lists more than one crafting window, the first entry in this order
        ' decides the value.
        If (InStr(IndexFile, "<Window filename=""CoreFlashCraft.xml""/>", CompareMethod.Text) <> 0) Then
            CraftingType = "MaddyCore"
            Craft_MaddyCore.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Maddy_Crafting.xml""/>", CompareMethod.Text) <> 0) Then
            CraftingType = "MaddyCraft"
            Craft_MaddyCraft.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""VGUICrafting.xml""/>", CompareMethod.Text) <> 0) Then
            CraftingType = "Default"
            Craft_Default.Checked = True
        Else
            CraftingType = "Ignore"
            Craft_Ignore.Checked = True
        End If

        ' The "_28" and "_40" entries come first. Because the quoted name is matched whole, the
        ' plain "Tellavia_HotbarMain.xml" entry does not match inside them.
        If (InStr(IndexFile, "<Window filename=""Tellavia_HotbarMain_28.xml""/>", CompareMethod.Text) <> 0) Then
            HotBarType = "28"
            HotBar_28.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarMain_40.xml""/>", CompareMethod.Text) <> 0) Then
            HotBarType = "40"
            HotBar_40.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarMain.xml""/>", CompareMethod.Text) <> 0) Then
            HotBarType = "Default"
            HotBar_Default.Checked = True
        Else
            HotBarType = "Ignore"
            Hotbar_Ignore.Checked = True
        End If

        If (InStr(IndexFile, "<Window filename=""Tellavia_Quests.xml""/>", CompareMethod.Text) <> 0) Then
            QuestLogType = "Book"
            QuestStyle_Book.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""CoreQuests.xml""/>", CompareMethod.Text) <> 0) Then
            QuestLogType = "Core"
            QuestStyle_Core.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""VGUIQuests.xml""/>", CompareMethod.Text) <> 0) Then
            QuestLogType = "Default"
            QuestStyle_Default.Checked = True
        Else
            QuestLogType = "Ignore"
            QuestStyle_Ignore.Checked = True
        End If

        If (InStr(IndexFile, "<Window filename=""Tellavia_Abilities.xml""/>", CompareMethod.Text) <> 0) Then
            AbilitiesType = "Book"
            AbilitiesStyle_Book.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""CoreAbilities.xml""/>", CompareMethod.Text) <> 0) Then
            AbilitiesType = "Core"
            AbilitiesStyle_Core.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""VGUIAbilities.xml""/>", CompareMethod.Text) <> 0) Then
            AbilitiesType = "Default"
            AbilitiesStyle_Default.Checked = True
        Else
            AbilitiesType = "Ignore"
            AbilitiesStyle_Ignore.Checked = True
        End If

        If (InStr(IndexFile, "<Window filename=""Tellavia_SmallInventory.xml""/>", CompareMethod.Text) <> 0) Then
            BankSize = "Small"
            Bank_Small.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_LargeInventory.xml""/>", CompareMethod.Text) <> 0) Then
            BankSize = "Large"
            Bank_Large.Checked = True
        Else
            BankSize = "Ignore"
            Bank_Ignore.Checked = True
        End If

        ' The default quest status entry is tested first, so an index listing both entries gives
        ' "Default".
        If (InStr(IndexFile, "<Window filename=""VGUIQuestStatus.xml""/>", CompareMethod.Text) <> 0) Then
            QuestTracker = "Default"
            QuestTracker_Default.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""TallaTec_QuestStatus.xml""/>", CompareMethod.Text) <> 0) Then
            QuestTracker = "Small"
            QuestTracker_Small.Checked = True
        Else
            QuestTracker = "Ignore"
            QuestTracker_Ignore.Checked = True
        End If

        ' On and Off are told apart by whether the same GearSwitcher entry is active or wrapped in
        ' "<!-- -->". When neither form is present, GearSwitch keeps its previous value.
        If (InStr(IndexFile, "<Window filename=""GearSwitcher.xml""/>", CompareMethod.Text) <> 0) Then
            GearSwitch = "On"
            GearSwitcher_On.Checked = True
        ElseIf (InStr(IndexFile, "<!--Window filename=""GearSwitcher.xml""/-->", CompareMethod.Text) <> 0) Then
            GearSwitch = "Off"
            GearSwitcher_Off.Checked = True
        Else
            Unknown = True
        End If

        ' Six entry names map to two values, and every G15 name is tested before any G19 name. For
        ' example, an index listing a G19_40 entry and a G15_28 entry gives "G15".
        If (InStr(IndexFile, "<Window filename=""Tellavia_HotbarG15.xml""/>", CompareMethod.Text) <> 0) Then
            GamingKey = "G15"
            G15.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarG15_28.xml""/>", CompareMethod.Text) <> 0) Then
            GamingKey = "G15"
            G15.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarG15_40.xml""/>", CompareMethod.Text) <> 0) Then
            GamingKey = "G15"
            G15.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarG19.xml""/>", CompareMethod.Text) <> 0) Then
            GamingKey = "G19"
            G19.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarG19_28.xml""/>", CompareMethod.Text) <> 0) Then
            GamingKey = "G19"
            G19.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_HotbarG19_40.xml""/>", CompareMethod.Text) <> 0) Then
            GamingKey = "G19"
            G19.Checked = True
        Else
            GamingKey = "Ignore"
            NoGaming.Checked = True
        End If

        ' Unlike ReadConfigFile, there is no Ignore fallback here. When neither entry is found,
        ' BuffBar keeps its earlier value, and CreateConfigFile writes that value.
        If (InStr(IndexFile, "<Window filename=""Tellavia_BufferHotbar_16.xml""/>", CompareMethod.Text) <> 0) Then
            BuffBar = "TallaTec"
            BuffBar_TallaTec.Checked = True
        ElseIf (InStr(IndexFile, "<Window filename=""Tellavia_BufferHotbar.xml""/>", CompareMethod.Text) <> 0) Then
            BuffBar = "Normal"
            BuffBar_Normal.Checked = True
        Else
            Unknown = True
        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the config from the index text read at load. Only Yes rebuilds; No leaves the form
    ''' and the config file unchanged.
    ''' </summary>
    Private Sub RescanConfigurationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RescanConfigurationToolStripMenuItem.Click
        Dim UserReply As String
        UserReply = MsgBox("Going to rescan the index.xml file to make sure defaults match configuration file, do you wish to continue?",
                                             MsgBoxStyle.YesNo, "Rescan Configuration")
        If UserReply = vbYes Then
            ReadCurrentConfiguration()
            CreateConfigFile()
            MsgBox("Configuration file is created, please double check all settings before making changes.",
                   MsgBoxStyle.OkCancel, "Configuration Written")

        End If
    End Sub

    Private Sub RunZephToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunZephToolStripMenuItem.Click
        Dim CurrentPath As String
        Dim ZephFile As String
        CurrentPath = FileIO.FileSystem.CurrentDirectory
        ' The path comes from the process working directory, not the program's own folder, so a
        ' changed working directory points this at another location.
        ZephFile = CurrentPath & "\ZephsWebWindowEditor.exe"
        Process.Start(ZephFile)

    End Sub
End Class
