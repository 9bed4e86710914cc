''' <summary>
''' Tests for the setup form's MakeChanges action. Each test starts a form through a Shell fixture,
''' checks option buttons, clicks MakeChanges, and then reads index.xml, the live parts sheet and
''' TallaTec_Config.cfg to see which window entries are live and which are commented out.
''' AssertEntries checks whole groups of windows at once, and the shared name arrays list those
''' groups. Some tests rewrite or delete the config and call Start again, so that the new form loads
''' its choices from files rather than from the previous form.
''' </summary>
Public Class MakeChangesTests

    ''' <summary>
    ''' Size choices replace this live sheet with a copy of one of its variants. For example,
    ''' picking 28 makes it equal textures\TellaviaParts_28.xml.
    ''' </summary>
    Private Const Sheet As String = "textures\TellaviaParts.xml"
    ''' <summary>
    ''' These eleven hotbar windows always switch together, and each one takes the same size suffix.
    ''' </summary>
    Private Shared ReadOnly HotbarWindows() As String = {"Tellavia_Hotbar12x12", "Tellavia_Hotbar4x36", "Tellavia_HotbarForms", "Tellavia_Hotbars3x4",
        "Tellavia_HotbarMain", "Tellavia_HotbarsHorizontal", "Tellavia_HotbarsVertical", "Tellavia_ReactionAbilitiesVertical",
        "Tellavia_ReactionAbilitiesHorizontal", "Tellavia_HotbarsMeleeAndRanged", "TallaTec_ReactionAbilitiesHorizontal"}
    Private Shared ReadOnly TextWindows() As String = {"Tellavia_TextBuffsUp", "Tellavia_TextDebuffsUp", "Tellavia_TextMaintainedAbilitiesUp",
        "Tellavia_TextTargetBuffsUp", "Tellavia_TextTargetDebuffsUp", "Tellavia_TextTargetWeaknessesUp", "Tellavia_TextBuffsScroll",
        "Tellavia_TextDebuffsScroll", "Tellavia_TextMaintainedAbilitiesScroll", "Tellavia_TextTargetBuffsScroll", "Tellavia_TextTargetDebuffsScroll",
        "Tellavia_TextTargetDebuffsMineScroll", "Tellavia_TextBuffs", "Tellavia_TextDebuffs", "Tellavia_TextMaintainedAbilities",
        "Tellavia_TextTargetBuffs", "Tellavia_TextTargetDebuffs", "Tellavia_TextTargetDebuffsMine", "Tellavia_TextTargetWeaknesses"}
    Private Shared ReadOnly IconWindows() As String = {"Tellavia_IconTargetBuffs", "Tellavia_IconTargetDebuffs", "Tellavia_IconTargetDebuffsMine",
        "Tellavia_IconTargetWeaknesses", "Tellavia_IconBuffsAndDebuffs", "Tellavia_IconMaintainedAbilities"}
    Private Shared ReadOnly VGUICraftingWindows() As String = {"VGUICrafting", "VGUICraftingActions", "VGUICraftingCatalyst",
        "VGUICraftingComplications", "VGUICraftingInventory", "VGUICraftingRemedies", "VGUICraftingToolbelts", "VGUICraftingWorkbench",
        "VGUICraftingWorkbenchFilling", "VGUIRefiningStart"}
    Private Shared ReadOnly MaddyWindows() As String = {"Maddy_CraftingRecipeDetails", "Maddy_CraftingSkills", "Maddy_RefiningStart", "Maddy_TableSetup"}

    ''' <summary>Asserts that the index holds each window, with the suffix, live or commented out.</summary>
    Private Shared Sub AssertEntries(ByVal index As String, ByVal isLive As Boolean, ByVal suffix As String, ByVal ParamArray windows() As String)
        For Each window In windows
            If isLive Then
                ' The live form and the commented-out form cannot match each other, because
                ' "<Window" is not a substring of "<!--Window". So a live assert fails if the
                ' entry is only commented out. For window Tellavia_HotbarMain with suffix "_28",
                ' the live check looks for <Window filename="Tellavia_HotbarMain_28.xml"/>.
                Assert.Contains("<Window filename=""" & window & suffix & ".xml""/>", index)
            Else
                Assert.Contains("<!--Window filename=""" & window & suffix & ".xml""/-->", index)
            End If
        Next
    End Sub

    <Fact>
    Public Sub MakeChangesWritesTheChoicesOnOkAndNothingOnCancel()
        Using shell As New Shell
            Dim form = shell.Start()
            form.HotBar_28.Checked = True
            Dim before = {shell.Read("index.xml"), shell.Read(Sheet), shell.Read("TallaTec_Config.cfg")}
            ' The Cancel answer makes this first click leave all three files exactly as they were
            ' before it.
            shell.Answer(DialogResult.Cancel)
            form.MakeChanges.PerformClick()
            Assert.Equal(before, {shell.Read("index.xml"), shell.Read(Sheet), shell.Read("TallaTec_Config.cfg")})

            ' The test expects this second click to write the choices, so the Cancel set above
            ' does not carry over to it.
            form.MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            AssertEntries(index, True, "_28", HotbarWindows)
            ' Choosing 28 makes the "_28" set live and comments out the set with no suffix, so two
            ' copies of a window are never both live.
            AssertEntries(index, False, "", HotbarWindows)
            Assert.Equal(shell.Read("textures\TellaviaParts_28.xml"), shell.Read(Sheet))
            ' The line breaks on both sides make the check match the whole line, so a longer value
            ' such as HotBarType:280 would not pass.
            Assert.Contains(vbCrLf & "HotBarType:28" & vbCrLf, shell.Read("TallaTec_Config.cfg"))
            ' Titles records the titles of the message boxes shown, and the last one after a
            ' successful run must be "Done".
            Assert.Equal("Done", shell.Titles.Last())
        End Using
    End Sub

    <Fact>
    Public Sub DoNotControlWarnsAndLeavesTheGroupAsItWas()
        Using shell As New Shell
            Dim form = shell.Start()
            Dim before = {shell.Read("index.xml"), shell.Read(Sheet)}
            ' Clearing the titles here means only the notice raised by checking Ignore gets
            ' counted. That notice comes from NoChangeWarning, whose title is "Ignored Warning".
            shell.Titles.Clear()
            form.Hotbar_Ignore.Checked = True
            Assert.Equal({"Ignored Warning"}, shell.Titles)
            form.MakeChanges.PerformClick()
            ' With Ignore chosen, the hotbar windows and the sheet are left untouched, and only
            ' the config records the choice.
            Assert.Equal(before, {shell.Read("index.xml"), shell.Read(Sheet)})
            Assert.Contains(vbCrLf & "HotBarType:Ignore" & vbCrLf, shell.Read("TallaTec_Config.cfg"))
        End Using
    End Sub

    <Fact>
    Public Sub EachCraftingSetSwitchesItsWindowsAndMarker()
        Using shell As New Shell
            shell.Start()
            Dim config = shell.Read("TallaTec_Config.cfg")
            ' Rewriting the config and then calling Start again makes the new form load MaddyCore
            ' from the file before the click.
            shell.Write("TallaTec_Config.cfg", config.Replace("CraftingType:Default", "CraftingType:MaddyCore"))
            shell.Start().MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            AssertEntries(index, False, "", VGUICraftingWindows)
            AssertEntries(index, True, "", MaddyWindows)
            ' MaddyCore and MaddyCraft share the Maddy windows and differ only in which entry is
            ' live: CoreFlashCraft for MaddyCore, Maddy_Crafting for MaddyCraft.
            AssertEntries(index, True, "", "CoreFlashCraft")
            AssertEntries(index, False, "", "Maddy_Crafting")
            ' The index also carries the chosen crafting type as a plain XML comment.
            Assert.Contains("<!-- CraftingType:MaddyCore -->", index)

            shell.Write("TallaTec_Config.cfg", config.Replace("CraftingType:Default", "CraftingType:MaddyCraft"))
            shell.Start().MakeChanges.PerformClick()
            index = shell.Read("index.xml")
            AssertEntries(index, False, "", VGUICraftingWindows)
            AssertEntries(index, True, "", MaddyWindows)
            AssertEntries(index, True, "", "Maddy_Crafting")
            AssertEntries(index, False, "", "CoreFlashCraft")
            Assert.Contains("<!-- CraftingType:MaddyCraft -->", index)

            ' Restoring the original config brings back Default. The stock crafting windows go
            ' live again, and every Maddy entry, including both variant entries, is commented out.
            shell.Write("TallaTec_Config.cfg", config)
            shell.Start().MakeChanges.PerformClick()
            index = shell.Read("index.xml")
            AssertEntries(index, True, "", VGUICraftingWindows)
            AssertEntries(index, False, "", MaddyWindows)
            AssertEntries(index, False, "", "Maddy_Crafting", "CoreFlashCraft")
            Assert.Contains("<!-- CraftingType:Default -->", index)
        End Using
    End Sub

    <Fact>
    Public Sub EachHotbarSizeWithEachKeyboardLeavesOneSetLiveAndCopiesItsSheet()
        Using shell As New Shell
            Dim form = shell.Start()
            Dim sizes = {form.HotBar_28, form.HotBar_40, form.HotBar_Default}
            Dim suffixes = {"_28", "_40", ""}
            ' The default size uses windows with no suffix but copies the _35 sheet, which is why
            ' the window suffixes and the sheet names are kept in separate arrays.
            Dim sheets = {"_28", "_40", "_35"}
            ' Two keyboards times three sizes gives six clicks. Each click is checked against all
            ' three suffix sets, so any entry left over from the previous click would fail.
            For Each key In {form.G15, form.G19}
                key.Checked = True
                For size = 0 To 2
                    sizes(size).Checked = True
                    form.MakeChanges.PerformClick()
                    Dim index = shell.Read("index.xml")
                    For other = 0 To 2
                        AssertEntries(index, other = size, suffixes(other), HotbarWindows)
                        ' The keyboard window follows the size suffix and goes live only for the
                        ' chosen keyboard. For example, G19 with size 40 leaves
                        ' Tellavia_HotbarG19_40 live and Tellavia_HotbarG15_40 commented out.
                        AssertEntries(index, other = size AndAlso key Is form.G15, suffixes(other), "Tellavia_HotbarG15")
                        AssertEntries(index, other = size AndAlso key Is form.G19, suffixes(other), "Tellavia_HotbarG19")
                    Next
                    Assert.Equal(shell.Read("textures\TellaviaParts" & sheets(size) & ".xml"), shell.Read(Sheet))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub IconAndTextBuffSizesSwitchEachOnItsOwn()
        Using shell As New Shell
            Dim form = shell.Start()
            form.BuffIcon_SmallTellavia.Checked = True
            form.BuffText_SmallTellavia.Checked = True
            form.MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            AssertEntries(index, True, "_16", IconWindows)
            AssertEntries(index, False, "", IconWindows)
            AssertEntries(index, True, "_16", TextWindows)
            AssertEntries(index, False, "", TextWindows)

            ' Ignore on the icons keeps the "_16" icon set from the previous click, while the text
            ' windows switch back to their set with no suffix on their own.
            form.BuffIcon_Ignore.Checked = True
            form.BuffText_StandardTellavia.Checked = True
            form.MakeChanges.PerformClick()
            index = shell.Read("index.xml")
            AssertEntries(index, True, "", TextWindows)
            AssertEntries(index, False, "_16", TextWindows)
            AssertEntries(index, True, "_16", IconWindows)
            AssertEntries(index, False, "", IconWindows)

            form.BuffIcon_StandardTellavia.Checked = True
            form.MakeChanges.PerformClick()
            index = shell.Read("index.xml")
            AssertEntries(index, True, "", IconWindows)
            AssertEntries(index, False, "_16", IconWindows)
        End Using
    End Sub

    <Fact>
    Public Sub BuffBarSwitchesBothWaysAndStartsReadItBackFromTheIndex()
        Using shell As New Shell
            Dim form = shell.Start()
            Assert.Contains(vbCrLf & "BuffBar:Normal" & vbCrLf, shell.Read("TallaTec_Config.cfg"))
            Assert.True(form.BuffBar_Normal.Checked)

            form.BuffBar_TallaTec.Checked = True
            form.MakeChanges.PerformClick()
            ' With the config deleted, the restarted form writes a new config. Its BuffBar value
            ' is expected to match what the previous click saved in index.xml.
            IO.File.Delete("TallaTec_Config.cfg")
            form = shell.Start()
            Assert.Contains(vbCrLf & "BuffBar:TallaTec" & vbCrLf, shell.Read("TallaTec_Config.cfg"))

            form.BuffBar_Normal.Checked = True
            form.MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            AssertEntries(index, True, "", "Tellavia_BufferHotbar")
            ' Choosing Normal makes Tellavia_BufferHotbar live with no suffix and comments out its
            ' "_16" copy.
            AssertEntries(index, False, "_16", "Tellavia_BufferHotbar")
            IO.File.Delete("TallaTec_Config.cfg")
            shell.Start()
            Assert.Contains(vbCrLf & "BuffBar:Normal" & vbCrLf, shell.Read("TallaTec_Config.cfg"))
        End Using
    End Sub

    <Fact>
    Public Sub BagAndBankSizesSwitchBetweenTheirTwoSets()
        Using shell As New Shell
            Dim form = shell.Start()
            Dim small = {"Tellavia_SmallInventory", "Tellavia_SmallInventoryContainerTemplate", "Tellavia_SmallInventoryPopups",
                         "Tellavia_SmallBuildingInventory", "Tellavia_SmallBank"}
            Dim large = {"Tellavia_LargeInventory", "Tellavia_LargeInventoryContainerTemplate", "Tellavia_LargeInventoryPopups",
                         "Tellavia_LargeBuildingInventory", "Tellavia_LargeBank"}
            ' Each bank choice must leave exactly one set of five windows live and comment out all
            ' five windows of the other set.
            For Each choice In {form.Bank_Small, form.Bank_Large}
                choice.Checked = True
                form.MakeChanges.PerformClick()
                Dim index = shell.Read("index.xml")
                AssertEntries(index, choice Is form.Bank_Small, "", small)
                AssertEntries(index, choice Is form.Bank_Large, "", large)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub QuestLogAndAbilitiesStylesLeaveOneWindowLiveEach()
        Using shell As New Shell
            Dim form = shell.Start()
            Dim quests = {form.QuestStyle_Book, form.QuestStyle_Core, form.QuestStyle_Default}
            Dim abilities = {form.AbilitiesStyle_Book, form.AbilitiesStyle_Core, form.AbilitiesStyle_Default}
            ' These arrays line up by position with the option arrays: Book goes with Tellavia_,
            ' Core with Core, and Default with VGUI.
            Dim questWindows = {"Tellavia_Quests", "CoreQuests", "VGUIQuests"}
            Dim abilityWindows = {"Tellavia_Abilities", "CoreAbilities", "VGUIAbilities"}
            For choice = 0 To 2
                quests(choice).Checked = True
                abilities(choice).Checked = True
                form.MakeChanges.PerformClick()
                Dim index = shell.Read("index.xml")
                For window = 0 To 2
                    ' Quest and ability windows at the same position are asserted together,
                    ' because both groups are set to the same choice on each pass.
                    AssertEntries(index, window = choice, "", questWindows(window), abilityWindows(window))
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub QuestTrackerAndGearSwitcherFollowTheirChoice()
        Using shell As New Shell
            Dim form = shell.Start()
            form.QuestTracker_Small.Checked = True
            form.GearSwitcher_Off.Checked = True
            form.MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            ' Small swaps the stock quest status window for TallaTec_QuestStatus, and Off comments
            ' out GearSwitcher.
            AssertEntries(index, True, "", "TallaTec_QuestStatus")
            AssertEntries(index, False, "", "VGUIQuestStatus", "GearSwitcher")

            form.QuestTracker_Default.Checked = True
            form.GearSwitcher_On.Checked = True
            form.MakeChanges.PerformClick()
            index = shell.Read("index.xml")
            ' Switching back brings both stock entries live again and comments out the TallaTec
            ' tracker.
            AssertEntries(index, True, "", "VGUIQuestStatus", "GearSwitcher")
            AssertEntries(index, False, "", "TallaTec_QuestStatus")
        End Using
    End Sub
End Class
