' Records the user's setup choices from the form's option buttons into string fields, one field
' per setting group, such as CraftingType, HotBarType, BankSize or GamingKey. Each field holds a
' fixed word like "Default", "Small" or "Ignore". Every handler simply overwrites its group's
' field, so a field always reflects the last handler that ran for that group; nothing here writes
' the choices anywhere else. Most Ignore options also call NoChangeWarning with a readable window
' name when they become checked. Button1 asks for confirmation before closing the form.
Partial Public Class TBDSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only an OK answer closes the form. Cancel leaves it open with every choice field as it was,
    ''' and closing here does nothing with the recorded choices.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim ex = MsgBox("Ready to close setup, use Make Changes button to write changes.  Still want to close IxvoVex?", vbOKCancel, "Closing IxvoVex")
        If ex = vbOK Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The crafting group reacts to MouseClick instead of CheckedChanged. CraftingType therefore
    ''' changes only when a button is clicked with the mouse, not when it is selected by keyboard or
    ''' checked from code.
    ''' </summary>
    Private Sub Craft_MaddyCore_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Craft_MaddyCore.MouseClick
        CraftingType = "MaddyCore"
    End Sub

    Private Sub Craft_MaddyCraft_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Craft_MaddyCraft.MouseClick
        CraftingType = "MaddyCraft"
    End Sub

    Private Sub Craft_Default_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Craft_Default.MouseClick
        CraftingType = "Default"
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when a button becomes checked and when it is cleared, and these
    ''' handlers assign without testing Checked. When the selection moves, the group's field ends at
    ''' whichever button's handler runs last.
    ''' </summary>
    Private Sub HotBar_28_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HotBar_28.CheckedChanged
        HotBarType = "28"
    End Sub

    Private Sub HotBar_40_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HotBar_40.CheckedChanged
        HotBarType = "40"
    End Sub

    Private Sub HotBar_Default_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HotBar_Default.CheckedChanged
        HotBarType = "Default"
    End Sub

    ''' <summary>
    ''' QuestLogType follows the same pattern as the hot bar group, taking "Book", "Core", "Default"
    ''' or, further down, "Ignore".
    ''' </summary>
    Private Sub BookStyleQuest_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestStyle_Book.CheckedChanged
        QuestLogType = "Book"
    End Sub

    Private Sub QuestCore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestStyle_Core.CheckedChanged
        QuestLogType = "Core"
    End Sub
    Private Sub QuestDefault_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestStyle_Default.CheckedChanged
        QuestLogType = "Default"
    End Sub
    Private Sub BookAbilities_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbilitiesStyle_Book.CheckedChanged
        AbilitiesType = "Book"
    End Sub
    Private Sub CoreAbilties_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbilitiesStyle_Core.CheckedChanged
        AbilitiesType = "Core"
    End Sub
    Private Sub DefaultAbilities_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbilitiesStyle_Default.CheckedChanged
        AbilitiesType = "Default"
    End Sub
    ''' <summary>
    ''' The bank group has no "Default" option, so BankSize is only ever "Large", "Small" or
    ''' "Ignore".
    ''' </summary>
    Private Sub Bank_Large_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bank_Large.CheckedChanged
        BankSize = "Large"
    End Sub

    Private Sub Bank_Small_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bank_Small.CheckedChanged
        BankSize = "Small"
    End Sub

    Private Sub QuestTracker_Small_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestTracker_Small.CheckedChanged
        QuestTracker = "Small"
    End Sub

    Private Sub QuestTracker_Default_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestTracker_Default.CheckedChanged
        QuestTracker = "Default"
    End Sub

    ''' <summary>
    ''' One handler serves both the Tellavia and Drox variants, so picking standard in either set
    ''' gives IconBuffs the same "Standard" value. The text buff handlers below share their controls
    ''' the same way.
    ''' </summary>
    Private Sub BuffIcon_Standard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffIcon_StandardTellavia.CheckedChanged, BuffIcon_StandardDrox.CheckedChanged
        IconBuffs = "Standard"
    End Sub

    Private Sub BuffIcon_Small_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffIcon_SmallTellavia.CheckedChanged, BuffIcon_SmallDrox.CheckedChanged
        IconBuffs = "Small"
    End Sub

    Private Sub BuffText_Standard_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffText_StandardTellavia.CheckedChanged, BuffText_StandardDrox.CheckedChanged
        TextBuffs = "Standard"
    End Sub

    Private Sub BuffText_Small_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffText_SmallTellavia.CheckedChanged, BuffText_SmallDrox.CheckedChanged
        TextBuffs = "Small"
    End Sub

    Private Sub GearSwitcher_On_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearSwitcher_On.CheckedChanged
        GearSwitch = "On"
    End Sub

    Private Sub GearSwitcher_Off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GearSwitcher_Off.CheckedChanged
        GearSwitch = "Off"
    End Sub

    ''' <summary>
    ''' The assignment runs on both check and uncheck, but the test on Checked calls NoChangeWarning
    ''' only when Ignore becomes selected. For example, moving from Ignore to Small clears Ignore
    ''' without a warning, and the Small handler calls none either.
    ''' </summary>
    Private Sub BuffIcon_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffIcon_Ignore.CheckedChanged
        IconBuffs = "Ignore"
        If BuffIcon_Ignore.Checked = True Then
            NoChangeWarning("Icon Buff Windows")
        End If
    End Sub

    Private Sub BuffText_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffText_Ignore.CheckedChanged
        TextBuffs = "Ignore"
        If BuffText_Ignore.Checked = True Then
            NoChangeWarning("Text Buff Windows")
        End If
    End Sub
    ''' <summary>
    ''' This follows the same check-then-warn pattern as the buff Ignore handlers, passing the quest
    ''' journal name to NoChangeWarning.
    ''' </summary>
    Private Sub QuestStyle_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestStyle_Ignore.CheckedChanged
        QuestLogType = "Ignore"
        If QuestStyle_Ignore.Checked = True Then
            NoChangeWarning("Quest Journal")
        End If
    End Sub
    Private Sub AbilitiesStyle_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbilitiesStyle_Ignore.CheckedChanged
        AbilitiesType = "Ignore"
        If AbilitiesStyle_Ignore.Checked = True Then
            NoChangeWarning("Abilities Window")
        End If
    End Sub

    ''' <summary>
    ''' The bank group's Ignore warns with one name that covers both bank and bag windows.
    ''' </summary>
    Private Sub Bank_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bank_Ignore.CheckedChanged
        BankSize = "Ignore"
        If Bank_Ignore.Checked = True Then
            NoChangeWarning("Bank/Bag Windows")
        End If
    End Sub

    Private Sub QuestTracker_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuestTracker_Ignore.CheckedChanged
        QuestTracker = "Ignore"
        If QuestTracker_Ignore.Checked = True Then
            NoChangeWarning("Quest Tracker")
        End If
    End Sub
    ''' <summary>
    ''' The gaming keyboard group stores "G15" or "G19". NoGaming stores the same "Ignore" word the
    ''' other groups use, but it shows no warning.
    ''' </summary>
    Private Sub G15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G15.CheckedChanged
        GamingKey = "G15"
    End Sub

    Private Sub G19_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles G19.CheckedChanged
        GamingKey = "G19"
    End Sub

    Private Sub NoGaming_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoGaming.CheckedChanged
        GamingKey = "Ignore"
    End Sub

    ''' <summary>
    ''' BuffBar follows the same overwrite pattern. Its Ignore option, unlike the window groups'
    ''' Ignore options, calls no NoChangeWarning.
    ''' </summary>
    Private Sub BuffBar_TallaTec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffBar_TallaTec.CheckedChanged
        BuffBar = "TallaTec"
    End Sub

    Private Sub BuffBar_Normal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffBar_Normal.CheckedChanged
        BuffBar = "Normal"
    End Sub

    Private Sub BuffBar_Ignore_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuffBar_Ignore.CheckedChanged
        BuffBar = "Ignore"
    End Sub
End Class
