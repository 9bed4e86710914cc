Partial Public Class TBDSetup
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies every chosen layout option to the index text in memory, writes the index back, then
    ''' saves the settings with CreateConfigFile. Each window entry is toggled by swapping its live
    ''' form &lt;Window filename="X"/&gt; with its commented form &lt;!--Window filename="X"/--&gt;.
    ''' Neither form contains the other, because "&lt;Window" does not occur inside "&lt;!--Window"
    ''' and "/&gt;" does not occur inside "/--&gt;". Replace only swaps text that is already there.
    ''' An entry missing from the index in both forms is never added, and switching on an entry that
    ''' is already live matches nothing. Matching is on the whole tag, so the spacing, quotes and
    ''' closing slash in the index must be exactly these. The full ".xml" name also keeps
    ''' Tellavia_Hotbar12x12.xml from matching Tellavia_Hotbar12x12_28.xml.
    ''' </summary>
    Private Sub MakeChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MakeChanges.Click
        ' ReadAllText throws if IndexFileName does not exist, so a missing index fails here,
        ' before the confirmation dialog is shown.
        IndexFile = My.Computer.FileSystem.ReadAllText(IndexFileName)
        ' The prompt text is kept in its own variable only so the MsgBox call below stays short.
        ' Nothing else in the handler reads message, so rewording the prompt changes no behaviour
        ' and no file.
        Dim message As String
        ' The prompt asks for care because after OK the handler rewrites the index file, may
        ' delete and recopy textures\TellaviaParts.xml, and saves the settings. No step in this
        ' handler undoes any of these, so Cancel at this prompt is the only way out without
        ' changes.
        message = "You are about to change the current install of TallaTec Tellavia.  Are you sure you want to continue?  If you are not sure, select cancel and you can review the changes in the tabs."
        ' Only the Ok member of MsgBoxResult is tested below. For any other result the If is
        ' skipped and the handler returns. The text read into IndexFile before the prompt then
        ' stays in the field, and nothing is written.
        Dim response As MsgBoxResult
        ' Only OK goes on. Cancel, or closing the box (which an OkCancel box reports as Cancel),
        ' leaves the index, the textures and the config untouched.
        response = MsgBox(message, MsgBoxStyle.OkCancel, "Changes Ready to Write")
        ' From here the sections run in a fixed order: crafting, hotbars with their texture sheet,
        ' quest log, abilities, inventory size, quest tracker, icon buffs, text buffs, buff bar
        ' and gear switcher, then the index write and the settings save. Each section starts from
        ' the text the one before left in IndexFile. Example: with HotBarType "28", GamingKey
        ' "G19", GearSwitch "On" and every other field "Ignore", only the thirty-three hotbar
        ' entries, the six key entries, the texture sheet and GearSwitcher.xml are touched.
        If response = MsgBoxResult.Ok Then
            ' The text is read again after OK, so the edits start from the file as it stands once
            ' the dialog has closed. The IndexFile field is overwritten, not copied, so it holds
            ' the edited text from here on.
            IndexFile = My.Computer.FileSystem.ReadAllText(IndexFileName)
            ' "Ignore" skips the whole crafting section, so neither the windows nor the
            ' CraftingType marker comment in the index are touched. A value other than the three
            ' handled below changes nothing either.
            If CraftingType <> "Ignore" Then
                ' Switches off the ten VGUICrafting and VGUIRefiningStart windows. It switches on
                ' Maddy_CraftingRecipeDetails, Maddy_CraftingSkills, Maddy_RefiningStart,
                ' Maddy_TableSetup and CoreFlashCraft.xml.
                If CraftingType = "MaddyCore" Then
                    'sets index to the alternate crafting UI
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICrafting.xml""/>", "<!--Window filename=""VGUICrafting.xml""/-->")
                    ' A doubled quote inside a VB string literal yields one quote character, so
                    ' this pattern is the literal text of the live tag with
                    ' filename="VGUICraftingActions.xml". Replace uses its default binary
                    ' comparison here, so the match is case-sensitive. An entry written in the
                    ' index with different letter case is not matched and stays live.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingActions.xml""/>", "<!--Window filename=""VGUICraftingActions.xml""/-->")
                    ' Replace returns a new string and leaves its input as it was, so each line
                    ' must assign its result back to IndexFile. A line without the assignment
                    ' would still compile and run, but its swap would be lost before the next line
                    ' sees the text.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingCatalyst.xml""/>", "<!--Window filename=""VGUICraftingCatalyst.xml""/-->")
                    ' Running the same choice twice gives the same text. Example: the first
                    ' MaddyCore run turns the live VGUICraftingComplications tag into the
                    ' commented one. A second run finds no live tag, Replace returns the text
                    ' unchanged, and the index written is identical to the one read.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingComplications.xml""/>", "<!--Window filename=""VGUICraftingComplications.xml""/-->")
                    ' Three sets of lines have to be kept in step: the ten VGUI lines in this
                    ' branch, the same ten in the MaddyCraft branch, and their inverses in the
                    ' Default branch. A window added to only one of them could be switched off but
                    ' never back on, or the reverse.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingInventory.xml""/>", "<!--Window filename=""VGUICraftingInventory.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingRemedies.xml""/>", "<!--Window filename=""VGUICraftingRemedies.xml""/-->")
                    ' Every call scans the whole index text and builds a new string. The work of
                    ' this handler therefore grows with the length of the index times the number
                    ' of Replace calls in the branches taken.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingToolbelts.xml""/>", "<!--Window filename=""VGUICraftingToolbelts.xml""/-->")
                    ' With no count argument Replace swaps every occurrence, not just the first.
                    ' Example: if the index holds the live VGUICraftingWorkbench tag twice, this
                    ' one line comments out both copies.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingWorkbench.xml""/>", "<!--Window filename=""VGUICraftingWorkbench.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingWorkbenchFilling.xml""/>", "<!--Window filename=""VGUICraftingWorkbenchFilling.xml""/-->")
                    ' VGUIRefiningStart goes off here and Maddy_RefiningStart comes on below, so
                    ' under MaddyCore the two refining windows trade places. The Default branch
                    ' reverses both swaps.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIRefiningStart.xml""/>", "<!--Window filename=""VGUIRefiningStart.xml""/-->")
                    ' A Maddy window only comes on if the index already holds it in the commented
                    ' form; an entry absent from the index stays absent.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_CraftingRecipeDetails.xml""/-->", "<Window filename=""Maddy_CraftingRecipeDetails.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_CraftingSkills.xml""/-->", "<Window filename=""Maddy_CraftingSkills.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_RefiningStart.xml""/-->", "<Window filename=""Maddy_RefiningStart.xml""/>")
                    ' Example: start from an index written by the Default crafting branch, where
                    ' the Maddy entries are commented. The four lines from
                    ' Maddy_CraftingRecipeDetails down to this one leave RecipeDetails,
                    ' CraftingSkills, RefiningStart and TableSetup live.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_TableSetup.xml""/-->", "<Window filename=""Maddy_TableSetup.xml""/>")
                    ' Maddy_Crafting is made live here, and the next line comments out the live
                    ' form this line just produced. The pair therefore always leaves the entry
                    ' commented. Trace: a commented entry becomes live here and commented again
                    ' below. A live entry is not matched here and is commented by the next line.
                    ' Either way MaddyCore ends with Maddy_Crafting off, while the MaddyCraft
                    ' branch leaves it on.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_Crafting.xml""/-->", "<Window filename=""Maddy_Crafting.xml""/>")
                    ' This line also catches a Maddy_Crafting entry left live by an earlier
                    ' MaddyCraft run, so switching from MaddyCraft to MaddyCore turns that window
                    ' off.
                    IndexFile = Replace(IndexFile, "<Window filename=""Maddy_Crafting.xml""/>", "<!--Window filename=""Maddy_Crafting.xml""/-->")
                    ' CoreFlashCraft.xml is live only under MaddyCore. The MaddyCraft and Default
                    ' branches both comment it out.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""CoreFlashCraft.xml""/-->", "<Window filename=""CoreFlashCraft.xml""/>")
                    ' The CraftingType marker is a plain XML comment with spaces inside its
                    ' delimiters, unlike the window tags, so its three patterns cannot match any
                    ' window line. Only the three other values are rewritten. A marker that
                    ' already reads MaddyCore matches none of them and stays as it is.
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:Ignore -->", "<!-- CraftingType:MaddyCore -->")
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:MaddyCraft -->", "<!-- CraftingType:MaddyCore -->")
                    ' Example: an index carrying <!-- CraftingType:Default --> from an earlier run
                    ' reads <!-- CraftingType:MaddyCore --> after this line. The index itself then
                    ' records which crafting layout was applied last.
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:Default -->", "<!-- CraftingType:MaddyCore -->")
                End If
                ' The same ten VGUI windows go off and all five Maddy windows come on, as for
                ' MaddyCore, but CoreFlashCraft.xml is commented out.
                If CraftingType = "MaddyCraft" Then
                    'sets index to the alternate crafting UI
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICrafting.xml""/>", "<!--Window filename=""VGUICrafting.xml""/-->")
                    ' The three CraftingType checks are separate If blocks rather than ElseIf.
                    ' Each one compares the same field with a different literal, so at most one of
                    ' them runs per click.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingActions.xml""/>", "<!--Window filename=""VGUICraftingActions.xml""/-->")
                    ' These ten VGUI lines repeat the MaddyCore ones exactly. The two Maddy
                    ' branches differ only in how they leave Maddy_Crafting, in which way they
                    ' switch CoreFlashCraft.xml, and in the marker value they write.
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingCatalyst.xml""/>", "<!--Window filename=""VGUICraftingCatalyst.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingComplications.xml""/>", "<!--Window filename=""VGUICraftingComplications.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingInventory.xml""/>", "<!--Window filename=""VGUICraftingInventory.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingRemedies.xml""/>", "<!--Window filename=""VGUICraftingRemedies.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingToolbelts.xml""/>", "<!--Window filename=""VGUICraftingToolbelts.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingWorkbench.xml""/>", "<!--Window filename=""VGUICraftingWorkbench.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUICraftingWorkbenchFilling.xml""/>", "<!--Window filename=""VGUICraftingWorkbenchFilling.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIRefiningStart.xml""/>", "<!--Window filename=""VGUIRefiningStart.xml""/-->")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_CraftingRecipeDetails.xml""/-->", "<Window filename=""Maddy_CraftingRecipeDetails.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_CraftingSkills.xml""/-->", "<Window filename=""Maddy_CraftingSkills.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_RefiningStart.xml""/-->", "<Window filename=""Maddy_RefiningStart.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_TableSetup.xml""/-->", "<Window filename=""Maddy_TableSetup.xml""/>")
                    ' Unlike MaddyCore, no second line follows to comment Maddy_Crafting out
                    ' again, so under MaddyCraft it ends live. Example: after a MaddyCore run,
                    ' which left it commented, this line turns it on.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Maddy_Crafting.xml""/-->", "<Window filename=""Maddy_Crafting.xml""/>")
                    ' Example: switching from MaddyCore to MaddyCraft, the live CoreFlashCraft.xml
                    ' tag that MaddyCore produced is commented by this line. The four Maddy
                    ' windows MaddyCore made live stay live, and Maddy_Crafting has just come on
                    ' above.
                    IndexFile = Replace(IndexFile, "<Window filename=""CoreFlashCraft.xml""/>", "<!--Window filename=""CoreFlashCraft.xml""/-->")
                    ' These three lines record the choice in the index itself. Whichever of the
                    ' other three CraftingType markers is present is rewritten to MaddyCraft. If
                    ' the index holds none of them, no marker is added. If it holds several, each
                    ' one becomes MaddyCraft.
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:Ignore -->", "<!-- CraftingType:MaddyCraft -->")
                    ' The marker is rewritten even when none of the window lines above found
                    ' anything to swap. It can therefore read MaddyCraft while windows missing
                    ' from the index stay missing.
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:MaddyCore -->", "<!-- CraftingType:MaddyCraft -->")
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:Default -->", "<!-- CraftingType:MaddyCraft -->")
                End If
                ' Mirror of the Maddy branches. The ten VGUI windows come back, and all five Maddy
                ' windows and CoreFlashCraft.xml are commented out.
                If CraftingType = "Default" Then
                    'sets index to Core's UI
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICrafting.xml""/-->", "<Window filename=""VGUICrafting.xml""/>")
                    ' The Default branch turns each VGUI window back on from its commented form. A
                    ' VGUI entry that no Maddy run ever commented is already live, so its pattern
                    ' is not found and the entry is left alone.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingActions.xml""/-->", "<Window filename=""VGUICraftingActions.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingCatalyst.xml""/-->", "<Window filename=""VGUICraftingCatalyst.xml""/>")
                    ' Example round trip: MaddyCraft turned the live VGUICraftingComplications tag
                    ' into its commented form, and this line turns it back. The text of this entry
                    ' returns to exactly what it was before.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingComplications.xml""/-->", "<Window filename=""VGUICraftingComplications.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingInventory.xml""/-->", "<Window filename=""VGUICraftingInventory.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingRemedies.xml""/-->", "<Window filename=""VGUICraftingRemedies.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingToolbelts.xml""/-->", "<Window filename=""VGUICraftingToolbelts.xml""/>")
                    ' A commented entry whose text differs from this pattern in any character
                    ' stays commented. Replace finds nothing, raises no error, and the handler
                    ' gives no sign that the window was not restored.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingWorkbench.xml""/-->", "<Window filename=""VGUICraftingWorkbench.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUICraftingWorkbenchFilling.xml""/-->", "<Window filename=""VGUICraftingWorkbenchFilling.xml""/>")
                    ' After this line, every VGUI window that was commented in the expected form
                    ' is live again. That is the state both Maddy branches start from when they
                    ' comment these ten out.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUIRefiningStart.xml""/-->", "<Window filename=""VGUIRefiningStart.xml""/>")
                    ' Maddy entries that are already commented out are not matched and stay as
                    ' they are.
                    IndexFile = Replace(IndexFile, "<Window filename=""Maddy_CraftingRecipeDetails.xml""/>", "<!--Window filename=""Maddy_CraftingRecipeDetails.xml""/-->")
                    ' Default does not need to know which Maddy choice ran before. Commenting a
                    ' live entry works the same whichever branch made it live, and an already
                    ' commented entry is skipped.
                    IndexFile = Replace(IndexFile, "<Window filename=""Maddy_CraftingSkills.xml""/>", "<!--Window filename=""Maddy_CraftingSkills.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Maddy_RefiningStart.xml""/>", "<!--Window filename=""Maddy_RefiningStart.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Maddy_TableSetup.xml""/>", "<!--Window filename=""Maddy_TableSetup.xml""/-->")
                    ' Example: after MaddyCraft, Maddy_Crafting is live and this line comments it
                    ' out. After MaddyCore it is already commented and the line finds nothing.
                    IndexFile = Replace(IndexFile, "<Window filename=""Maddy_Crafting.xml""/>", "<!--Window filename=""Maddy_Crafting.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""CoreFlashCraft.xml""/>", "<!--Window filename=""CoreFlashCraft.xml""/-->")
                    ' Same marker rewrite as in the MaddyCraft branch, with Default as the value
                    ' written.
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:Ignore -->", "<!-- CraftingType:Default -->")
                    ' Example: <!-- CraftingType:MaddyCore --> becomes <!-- CraftingType:Default
                    ' -->. A marker that already reads Default matches none of these three lines
                    ' and is kept.
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:MaddyCore -->", "<!-- CraftingType:Default -->")
                    IndexFile = Replace(IndexFile, "<!-- CraftingType:MaddyCraft -->", "<!-- CraftingType:Default -->")
                End If
            End If
            ' The hotbar windows come in three sets of eleven: no suffix (Default), _28 and _40.
            ' Each branch below switches its own eleven on and the other twenty-two off, so one
            ' set is live afterwards if the index holds all thirty-three entries. "Ignore" skips
            ' both the windows and the texture swap. A value other than "Default", "28" or "40"
            ' also changes nothing.
            If HotBarType <> "Ignore" Then
                ' Each HotBarType branch is a separate If on the same field, so at most one runs.
                ' Every branch does three things in order: it swaps the windows of the three
                ' hotbar sets, then the key entries chosen by GamingKey, then the texture sheet.
                If HotBarType = "Default" Then
                    'sets index to 1.5
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbar12x12.xml""/-->", "<Window filename=""Tellavia_Hotbar12x12.xml""/>")
                    ' Example: coming from a 40 run, Tellavia_Hotbar4x36.xml is commented and
                    ' Tellavia_Hotbar4x36_40.xml is live. This line makes the first live and the
                    ' _40 group below comments the second, so exactly one 4x36 window is live.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbar4x36.xml""/-->", "<Window filename=""Tellavia_Hotbar4x36.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarForms.xml""/-->", "<Window filename=""Tellavia_HotbarForms.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbars3x4.xml""/-->", "<Window filename=""Tellavia_Hotbars3x4.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarMain.xml""/-->", "<Window filename=""Tellavia_HotbarMain.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsHorizontal.xml""/-->", "<Window filename=""Tellavia_HotbarsHorizontal.xml""/>")
                    ' Tellavia_HotbarsVertical and Tellavia_HotbarsHorizontal belong to the same
                    ' set and are switched together. If both exist in all three sizes, changing
                    ' HotBarType never leaves one orientation on the old size and the other on the
                    ' new one.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsVertical.xml""/-->", "<Window filename=""Tellavia_HotbarsVertical.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_ReactionAbilitiesVertical.xml""/-->", "<Window filename=""Tellavia_ReactionAbilitiesVertical.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal.xml""/-->", "<Window filename=""Tellavia_ReactionAbilitiesHorizontal.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged.xml""/-->", "<Window filename=""Tellavia_HotbarsMeleeAndRanged.xml""/>")
                    ' The TallaTec_ prefix makes this a separate entry from
                    ' Tellavia_ReactionAbilitiesHorizontal.xml two lines up. Every hotbar branch
                    ' switches both, in each of the three sizes.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal.xml""/-->", "<Window filename=""TallaTec_ReactionAbilitiesHorizontal.xml""/>")
                    ' The eleven _28 entries are commented out here. Any that are already
                    ' commented are left alone, since the live pattern never matches the commented
                    ' form.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar12x12_28.xml""/>", "<!--Window filename=""Tellavia_Hotbar12x12_28.xml""/-->")
                    ' Example: after a 28 run these eleven entries are live, and each is commented
                    ' here. The eleven unsuffixed entries were made live above, so one pass moves
                    ' the window set from 28 to Default.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarForms_28.xml""/>", "<!--Window filename=""Tellavia_HotbarForms_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar4x36_28.xml""/>", "<!--Window filename=""Tellavia_Hotbar4x36_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbars3x4_28.xml""/>", "<!--Window filename=""Tellavia_Hotbars3x4_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarMain_28.xml""/>", "<!--Window filename=""Tellavia_HotbarMain_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsHorizontal_28.xml""/>", "<!--Window filename=""Tellavia_HotbarsHorizontal_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsVertical_28.xml""/>", "<!--Window filename=""Tellavia_HotbarsVertical_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesVertical_28.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesVertical_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesHorizontal_28.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsMeleeAndRanged_28.xml""/>", "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_ReactionAbilitiesHorizontal_28.xml""/>", "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal_28.xml""/-->")
                    ' The eleven _40 entries go off as well, so only the unsuffixed hotbar windows
                    ' stay live under Default.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar12x12_40.xml""/>", "<!--Window filename=""Tellavia_Hotbar12x12_40.xml""/-->")
                    ' The _40 lines are needed even when the previous run chose 28. The index may
                    ' come from any earlier choice, and this branch cannot tell which, so it
                    ' clears both other sets every time.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar4x36_40.xml""/>", "<!--Window filename=""Tellavia_Hotbar4x36_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarForms_40.xml""/>", "<!--Window filename=""Tellavia_HotbarForms_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbars3x4_40.xml""/>", "<!--Window filename=""Tellavia_Hotbars3x4_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarMain_40.xml""/>", "<!--Window filename=""Tellavia_HotbarMain_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsHorizontal_40.xml""/>", "<!--Window filename=""Tellavia_HotbarsHorizontal_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsVertical_40.xml""/>", "<!--Window filename=""Tellavia_HotbarsVertical_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesVertical_40.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesVertical_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesHorizontal_40.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsMeleeAndRanged_40.xml""/>", "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_ReactionAbilitiesHorizontal_40.xml""/>", "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal_40.xml""/-->")
                    ' The G15/G19 windows form a second group of six, one per key and per hotbar
                    ' size. The branch for the chosen key switches on only the entry that matches
                    ' both key and size (here the unsuffixed one) and comments out the other five.
                    ' With any other GamingKey value all six are left as they were, so an entry
                    ' switched on for an earlier size stays live.
                    If GamingKey = "G15" Then
                        ' Example: HotBarType Default with GamingKey G15 makes
                        ' Tellavia_HotbarG15.xml live. Tellavia_HotbarG15_28.xml,
                        ' Tellavia_HotbarG15_40.xml and the three G19 entries end up commented,
                        ' whatever size or key was applied before.
                        IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarG15.xml""/-->", "<Window filename=""Tellavia_HotbarG15.xml""/>")
                        ' The key choice sits inside the size branches. A click with HotBarType
                        ' "Ignore" therefore leaves all six key entries alone, even when GamingKey
                        ' has changed.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_40.xml""/-->")
                        ' Choosing G15 also turns off every G19 entry. Changing GamingKey from G19
                        ' to G15 while keeping the same size swaps the key window in one run.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19.xml""/>", "<!--Window filename=""Tellavia_HotbarG19.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_40.xml""/-->")
                    End If
                    ' Mirror of the G15 case: Tellavia_HotbarG19.xml is the only one of the six
                    ' switched on.
                    If GamingKey = "G19" Then
                        ' The G19 block comments out the three G15 entries first. These names
                        ' differ from the G19 names in the key part, so their patterns cannot
                        ' touch the G19 lines that follow.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15.xml""/>", "<!--Window filename=""Tellavia_HotbarG15.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_40.xml""/-->")
                        ' Example: a previous run with size 28 and G15 left
                        ' Tellavia_HotbarG15_28.xml live. The G15_28 line above comments it out,
                        ' and this line brings in Tellavia_HotbarG19.xml.
                        IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarG19.xml""/-->", "<Window filename=""Tellavia_HotbarG19.xml""/>")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_40.xml""/-->")
                    End If
                    ' CopyFile is called without the overwrite flag, and in that form it throws
                    ' when the destination exists, so the old TellaviaParts.xml is removed first.
                    ' DeleteFile throws if the file is absent. Both paths are relative to the
                    ' process's current directory, not to the folder of IndexFileName. If either
                    ' call throws, the index edits made so far stay in memory only, because the
                    ' write near the end of the handler is never reached.
                    FileIO.FileSystem.DeleteFile("textures\TellaviaParts.xml")
                    ' Default copies the _35 sheet over TellaviaParts.xml, while the "28" and "40"
                    ' choices copy the sheets with their own suffix. The texture always follows
                    ' the hotbar set picked in this section.
                    FileIO.FileSystem.CopyFile("textures\TellaviaParts_35.xml", "textures\TellaviaParts.xml")
                End If
                ' Same eleven-window pattern with the _28 set live. The unsuffixed and _40 sets
                ' are commented out.
                If HotBarType = "28" Then
                    'sets index to 1.5
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbar12x12_28.xml""/-->", "<Window filename=""Tellavia_Hotbar12x12_28.xml""/>")
                    ' Example: switching from Default to 28, Tellavia_Hotbar4x36_28.xml goes from
                    ' commented to live here. Tellavia_Hotbar4x36.xml is then commented out in the
                    ' group below.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbar4x36_28.xml""/-->", "<Window filename=""Tellavia_Hotbar4x36_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarForms_28.xml""/-->", "<Window filename=""Tellavia_HotbarForms_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbars3x4_28.xml""/-->", "<Window filename=""Tellavia_Hotbars3x4_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarMain_28.xml""/-->", "<Window filename=""Tellavia_HotbarMain_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsHorizontal_28.xml""/-->", "<Window filename=""Tellavia_HotbarsHorizontal_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsVertical_28.xml""/-->", "<Window filename=""Tellavia_HotbarsVertical_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_ReactionAbilitiesVertical_28.xml""/-->", "<Window filename=""Tellavia_ReactionAbilitiesVertical_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal_28.xml""/-->", "<Window filename=""Tellavia_ReactionAbilitiesHorizontal_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged_28.xml""/-->", "<Window filename=""Tellavia_HotbarsMeleeAndRanged_28.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal_28.xml""/-->", "<Window filename=""TallaTec_ReactionAbilitiesHorizontal_28.xml""/>")
                    ' The unsuffixed set goes off for size 28; the _40 set follows below.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar12x12.xml""/>", "<!--Window filename=""Tellavia_Hotbar12x12.xml""/-->")
                    ' The unsuffixed lines here are the exact inverses of the first eleven lines
                    ' of the Default branch. Default followed by 28 therefore returns each
                    ' unsuffixed entry to its commented form.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar4x36.xml""/>", "<!--Window filename=""Tellavia_Hotbar4x36.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarForms.xml""/>", "<!--Window filename=""Tellavia_HotbarForms.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbars3x4.xml""/>", "<!--Window filename=""Tellavia_Hotbars3x4.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarMain.xml""/>", "<!--Window filename=""Tellavia_HotbarMain.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsHorizontal.xml""/>", "<!--Window filename=""Tellavia_HotbarsHorizontal.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsVertical.xml""/>", "<!--Window filename=""Tellavia_HotbarsVertical.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesVertical.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesVertical.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesHorizontal.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsMeleeAndRanged.xml""/>", "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_ReactionAbilitiesHorizontal.xml""/>", "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal.xml""/-->")
                    ' Example: after a 40 run, Tellavia_Hotbar12x12_40.xml is live and this line
                    ' comments it out. Tellavia_Hotbar12x12_28.xml was made live at the top of
                    ' this branch.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar12x12_40.xml""/>", "<!--Window filename=""Tellavia_Hotbar12x12_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarForms_40.xml""/>", "<!--Window filename=""Tellavia_HotbarForms_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar4x36_40.xml""/>", "<!--Window filename=""Tellavia_Hotbar4x36_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbars3x4_40.xml""/>", "<!--Window filename=""Tellavia_Hotbars3x4_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarMain_40.xml""/>", "<!--Window filename=""Tellavia_HotbarMain_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsHorizontal_40.xml""/>", "<!--Window filename=""Tellavia_HotbarsHorizontal_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsVertical_40.xml""/>", "<!--Window filename=""Tellavia_HotbarsVertical_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesVertical_40.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesVertical_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesHorizontal_40.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsMeleeAndRanged_40.xml""/>", "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged_40.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_ReactionAbilitiesHorizontal_40.xml""/>", "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal_40.xml""/-->")
                    ' For size 28 the live key entry is Tellavia_HotbarG15_28.xml, and the other
                    ' five are commented out.
                    If GamingKey = "G15" Then
                        ' For size 28 the unsuffixed key entry goes off too. A G15 window made
                        ' live earlier under Default does not stay live after switching to 28.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15.xml""/>", "<!--Window filename=""Tellavia_HotbarG15.xml""/-->")
                        IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarG15_28.xml""/-->", "<Window filename=""Tellavia_HotbarG15_28.xml""/>")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_40.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19.xml""/>", "<!--Window filename=""Tellavia_HotbarG19.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_40.xml""/-->")
                    End If
                    ' Only Tellavia_HotbarG19_28.xml is switched on; the other five entries are
                    ' commented out.
                    If GamingKey = "G19" Then
                        ' Example: HotBarType 28 with GamingKey G19, after an earlier run with 28
                        ' and G15. The block comments out Tellavia_HotbarG15_28.xml and later
                        ' makes Tellavia_HotbarG19_28.xml live.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15.xml""/>", "<!--Window filename=""Tellavia_HotbarG15.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_40.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19.xml""/>", "<!--Window filename=""Tellavia_HotbarG19.xml""/-->")
                        IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarG19_28.xml""/-->", "<Window filename=""Tellavia_HotbarG19_28.xml""/>")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_40.xml""/-->")
                    End If
                    ' Same delete-then-copy order as in the Default branch, because CopyFile here
                    ' does not overwrite.
                    FileIO.FileSystem.DeleteFile("textures\TellaviaParts.xml")
                    ' The 28 layout uses the _28 texture sheet.
                    FileIO.FileSystem.CopyFile("textures\TellaviaParts_28.xml", "textures\TellaviaParts.xml")
                End If
                'sets index to 1.6
                If HotBarType = "40" Then
                    ' The _40 set is switched on first and the other two sets are switched off
                    ' afterwards. The three groups touch disjoint tags, so their order does not
                    ' change the result.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbar12x12_40.xml""/-->", "<Window filename=""Tellavia_Hotbar12x12_40.xml""/>")
                    ' Example: switching from 28 to 40 makes the eleven _40 entries live here. The
                    ' last group of this branch then comments out the eleven _28 entries that the
                    ' 28 run left live.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbar4x36_40.xml""/-->", "<Window filename=""Tellavia_Hotbar4x36_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarForms_40.xml""/-->", "<Window filename=""Tellavia_HotbarForms_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Hotbars3x4_40.xml""/-->", "<Window filename=""Tellavia_Hotbars3x4_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarMain_40.xml""/-->", "<Window filename=""Tellavia_HotbarMain_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsHorizontal_40.xml""/-->", "<Window filename=""Tellavia_HotbarsHorizontal_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsVertical_40.xml""/-->", "<Window filename=""Tellavia_HotbarsVertical_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_ReactionAbilitiesVertical_40.xml""/-->", "<Window filename=""Tellavia_ReactionAbilitiesVertical_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal_40.xml""/-->", "<Window filename=""Tellavia_ReactionAbilitiesHorizontal_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged_40.xml""/-->", "<Window filename=""Tellavia_HotbarsMeleeAndRanged_40.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal_40.xml""/-->", "<Window filename=""TallaTec_ReactionAbilitiesHorizontal_40.xml""/>")

                    ' The unsuffixed set goes off for size 40.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar12x12.xml""/>", "<!--Window filename=""Tellavia_Hotbar12x12.xml""/-->")
                    ' These eleven unsuffixed lines are identical to those in the 28 branch, so
                    ' both sizes clear the unsuffixed set the same way.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar4x36.xml""/>", "<!--Window filename=""Tellavia_Hotbar4x36.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarForms.xml""/>", "<!--Window filename=""Tellavia_HotbarForms.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbars3x4.xml""/>", "<!--Window filename=""Tellavia_Hotbars3x4.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarMain.xml""/>", "<!--Window filename=""Tellavia_HotbarMain.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsHorizontal.xml""/>", "<!--Window filename=""Tellavia_HotbarsHorizontal.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsVertical.xml""/>", "<!--Window filename=""Tellavia_HotbarsVertical.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesVertical.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesVertical.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesHorizontal.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsMeleeAndRanged.xml""/>", "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_ReactionAbilitiesHorizontal.xml""/>", "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal.xml""/-->")

                    ' The _28 set goes off for size 40, leaving only the _40 set live.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar12x12_28.xml""/>", "<!--Window filename=""Tellavia_Hotbar12x12_28.xml""/-->")
                    ' This _28 group is the counterpart of the _40 group in the 28 branch. Going
                    ' from 28 to 40 and back swaps the same twenty-two entries in each direction.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbar4x36_28.xml""/>", "<!--Window filename=""Tellavia_Hotbar4x36_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarForms_28.xml""/>", "<!--Window filename=""Tellavia_HotbarForms_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Hotbars3x4_28.xml""/>", "<!--Window filename=""Tellavia_Hotbars3x4_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarMain_28.xml""/>", "<!--Window filename=""Tellavia_HotbarMain_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsHorizontal_28.xml""/>", "<!--Window filename=""Tellavia_HotbarsHorizontal_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsVertical_28.xml""/>", "<!--Window filename=""Tellavia_HotbarsVertical_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesVertical_28.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesVertical_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_ReactionAbilitiesHorizontal_28.xml""/>", "<!--Window filename=""Tellavia_ReactionAbilitiesHorizontal_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarsMeleeAndRanged_28.xml""/>", "<!--Window filename=""Tellavia_HotbarsMeleeAndRanged_28.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_ReactionAbilitiesHorizontal_28.xml""/>", "<!--Window filename=""TallaTec_ReactionAbilitiesHorizontal_28.xml""/-->")
                    ' For size 40, only Tellavia_HotbarG15_40.xml ends up live.
                    If GamingKey = "G15" Then
                        ' The unsuffixed key entry is turned off here too, so with HotBarType 40
                        ' no key window from the Default size stays live.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15.xml""/>", "<!--Window filename=""Tellavia_HotbarG15.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_28.xml""/-->")
                        ' Example: after a run with size 28 and G15, Tellavia_HotbarG15_28.xml is
                        ' commented on the line above and Tellavia_HotbarG15_40.xml becomes live
                        ' on this one.
                        IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarG15_40.xml""/-->", "<Window filename=""Tellavia_HotbarG15_40.xml""/>")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19.xml""/>", "<!--Window filename=""Tellavia_HotbarG19.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_40.xml""/-->")
                    End If
                    ' For size 40, only Tellavia_HotbarG19_40.xml ends up live.
                    If GamingKey = "G19" Then
                        ' Choosing G19 with size 40 comments out all three G15 entries first, so a
                        ' G15 window left live at any size is turned off.
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15.xml""/>", "<!--Window filename=""Tellavia_HotbarG15.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_28.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG15_40.xml""/>", "<!--Window filename=""Tellavia_HotbarG15_40.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19.xml""/>", "<!--Window filename=""Tellavia_HotbarG19.xml""/-->")
                        IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_HotbarG19_28.xml""/>", "<!--Window filename=""Tellavia_HotbarG19_28.xml""/-->")
                        ' This is the only commented-to-live swap in the block. If the index holds
                        ' no commented Tellavia_HotbarG19_40.xml, the block leaves no key window
                        ' live.
                        IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_HotbarG19_40.xml""/-->", "<Window filename=""Tellavia_HotbarG19_40.xml""/>")
                    End If
                    ' Same delete-then-copy order as the other two sizes.
                    FileIO.FileSystem.DeleteFile("textures\TellaviaParts.xml")
                    ' The 40 layout uses the _40 texture sheet.
                    FileIO.FileSystem.CopyFile("textures\TellaviaParts_40.xml", "textures\TellaviaParts.xml")
                End If
            End If
            ' Three quest log windows, one live per choice. Book selects Tellavia_Quests.xml, Core
            ' selects CoreQuests.xml and Default selects VGUIQuests.xml. The other two are
            ' commented out in each case.
            If QuestLogType <> "Ignore" Then
                ' Example: switching from Core to Book, Tellavia_Quests.xml comes on and the live
                ' CoreQuests.xml left by the Core run is commented. VGUIQuests.xml, already
                ' commented by that run, is not matched.
                If QuestLogType = "Book" Then
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Quests.xml""/-->", "<Window filename=""Tellavia_Quests.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIQuests.xml""/>", "<!--Window filename=""VGUIQuests.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""CoreQuests.xml""/>", "<!--Window filename=""CoreQuests.xml""/-->")
                End If
                ' Under Core both other windows go off first and CoreQuests.xml comes on last. The
                ' three names share no tag, so the order within the branch does not change the
                ' result.
                If QuestLogType = "Core" Then
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Quests.xml""/>", "<!--Window filename=""Tellavia_Quests.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIQuests.xml""/>", "<!--Window filename=""VGUIQuests.xml""/-->")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""CoreQuests.xml""/-->", "<Window filename=""CoreQuests.xml""/>")
                End If
                ' Default is the only QuestLogType branch that turns VGUIQuests.xml on; Book and
                ' Core both comment it out.
                If QuestLogType = "Default" Then
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Quests.xml""/>", "<!--Window filename=""Tellavia_Quests.xml""/-->")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUIQuests.xml""/-->", "<Window filename=""VGUIQuests.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""CoreQuests.xml""/>", "<!--Window filename=""CoreQuests.xml""/-->")
                End If
            End If
            ' AbilitiesType is checked separately from QuestLogType. The quest log and the
            ' abilities window can therefore come from different choices in one run, for example
            ' Book for quests and Core for abilities.
            If AbilitiesType <> "Ignore" Then
                ' Abilities follow the same three-way pattern as the quest log. Book selects
                ' Tellavia_Abilities.xml, Core selects CoreAbilities.xml and Default selects
                ' VGUIAbilities.xml.
                If AbilitiesType = "Book" Then
                    ' Example: after a Default run, Tellavia_Abilities.xml is commented and
                    ' VGUIAbilities.xml is live. These three lines make the first live and comment
                    ' out the second. CoreAbilities.xml is not live, so it is not matched.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_Abilities.xml""/-->", "<Window filename=""Tellavia_Abilities.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIAbilities.xml""/>", "<!--Window filename=""VGUIAbilities.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""CoreAbilities.xml""/>", "<!--Window filename=""CoreAbilities.xml""/-->")
                End If
                ' Core keeps CoreAbilities.xml as its one live entry. A VGUIAbilities.xml or
                ' Tellavia_Abilities.xml left live by an earlier run is commented out here.
                If AbilitiesType = "Core" Then
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Abilities.xml""/>", "<!--Window filename=""Tellavia_Abilities.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIAbilities.xml""/>", "<!--Window filename=""VGUIAbilities.xml""/-->")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""CoreAbilities.xml""/-->", "<Window filename=""CoreAbilities.xml""/>")
                End If
                ' Default restores VGUIAbilities.xml, undoing the comment that Book or Core put on
                ' it.
                If AbilitiesType = "Default" Then
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_Abilities.xml""/>", "<!--Window filename=""Tellavia_Abilities.xml""/-->")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUIAbilities.xml""/-->", "<Window filename=""VGUIAbilities.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""CoreAbilities.xml""/>", "<!--Window filename=""CoreAbilities.xml""/-->")
                End If
            End If
            ' Five inventory windows exist in a Small and a Large form. The chosen size's five are
            ' switched on and the other five off. Values other than Small and Large change
            ' nothing.
            If BankSize <> "Ignore" Then
                ' Example: after a Large run the five Large entries are live and the five Small
                ' ones commented. This branch swaps all ten, so the inventory, container template,
                ' popups, building inventory and bank change size together.
                If BankSize = "Small" Then
                    ' The Large set goes off before the Small set comes on. The two sets share no
                    ' tag, so the order has no effect on the result.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_LargeInventory.xml""/>", "<!--Window filename=""Tellavia_LargeInventory.xml""/-->")
                    ' Each Large entry here has a Small partner with the same remainder of its
                    ' name. Keeping the five pairs matched is what makes the Small and Large
                    ' branches exact mirrors.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_LargeInventoryContainerTemplate.xml""/>", "<!--Window filename=""Tellavia_LargeInventoryContainerTemplate.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_LargeInventoryPopups.xml""/>", "<!--Window filename=""Tellavia_LargeInventoryPopups.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_LargeBuildingInventory.xml""/>", "<!--Window filename=""Tellavia_LargeBuildingInventory.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_LargeBank.xml""/>", "<!--Window filename=""Tellavia_LargeBank.xml""/-->")
                    ' The Small entries come on only from their commented form. If a Small entry
                    ' is missing from the index, that window ends with neither size live, because
                    ' its Large partner has just been commented out.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_SmallInventory.xml""/-->", "<Window filename=""Tellavia_SmallInventory.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_SmallInventoryContainerTemplate.xml""/-->", "<Window filename=""Tellavia_SmallInventoryContainerTemplate.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_SmallInventoryPopups.xml""/-->", "<Window filename=""Tellavia_SmallInventoryPopups.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_SmallBuildingInventory.xml""/-->", "<Window filename=""Tellavia_SmallBuildingInventory.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_SmallBank.xml""/-->", "<Window filename=""Tellavia_SmallBank.xml""/>")
                End If
                ' Large is the only other BankSize value acted on. Its ten lines are the Small
                ' branch's lines with find and replacement swapped.
                If BankSize = "Large" Then
                    ' Mirror of the Small branch: the five Small windows go off and the five Large
                    ' windows come on.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_SmallInventory.xml""/>", "<!--Window filename=""Tellavia_SmallInventory.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_SmallInventoryContainerTemplate.xml""/>", "<!--Window filename=""Tellavia_SmallInventoryContainerTemplate.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_SmallInventoryPopups.xml""/>", "<!--Window filename=""Tellavia_SmallInventoryPopups.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_SmallBuildingInventory.xml""/>", "<!--Window filename=""Tellavia_SmallBuildingInventory.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_SmallBank.xml""/>", "<!--Window filename=""Tellavia_SmallBank.xml""/-->")
                    ' Example: a Small run left the commented Tellavia_LargeInventory.xml tag in
                    ' the index, and this line restores the live tag.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_LargeInventory.xml""/-->", "<Window filename=""Tellavia_LargeInventory.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_LargeInventoryContainerTemplate.xml""/-->", "<Window filename=""Tellavia_LargeInventoryContainerTemplate.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_LargeInventoryPopups.xml""/-->", "<Window filename=""Tellavia_LargeInventoryPopups.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_LargeBuildingInventory.xml""/-->", "<Window filename=""Tellavia_LargeBuildingInventory.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_LargeBank.xml""/-->", "<Window filename=""Tellavia_LargeBank.xml""/>")
                End If
            End If
            ' Default restores VGUIQuestStatus.xml and comments out TallaTec_QuestStatus.xml, and
            ' Small does the reverse. One of the two is live afterwards if both entries are in the
            ' index.
            If QuestTracker <> "Ignore" Then
                ' Example: after a Small run, TallaTec_QuestStatus.xml is live and
                ' VGUIQuestStatus.xml commented, and this branch swaps both back. Running Default
                ' again then finds nothing to change.
                If QuestTracker = "Default" Then
                    IndexFile = Replace(IndexFile, "<!--Window filename=""VGUIQuestStatus.xml""/-->", "<Window filename=""VGUIQuestStatus.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""TallaTec_QuestStatus.xml""/>", "<!--Window filename=""TallaTec_QuestStatus.xml""/-->")
                End If
                ' This Small value has no link to the Small values of BankSize, IconBuffs or
                ' TextBuffs. Each field is tested on its own.
                If QuestTracker = "Small" Then
                    IndexFile = Replace(IndexFile, "<Window filename=""VGUIQuestStatus.xml""/>", "<!--Window filename=""VGUIQuestStatus.xml""/-->")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""TallaTec_QuestStatus.xml""/-->", "<Window filename=""TallaTec_QuestStatus.xml""/>")
                End If
            End If
            ' Six icon windows exist in an unsuffixed and a _16 form. Standard makes the
            ' unsuffixed six live and comments out the _16 six.
            If IconBuffs <> "Ignore" Then
                ' Example: after a Small run the six _16 icon entries are live. This branch makes
                ' the six unsuffixed entries live first and then comments out the six _16 ones.
                If IconBuffs = "Standard" Then
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetBuffs.xml""/-->", "<Window filename=""Tellavia_IconTargetBuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetDebuffs.xml""/-->", "<Window filename=""Tellavia_IconTargetDebuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetDebuffsMine.xml""/-->", "<Window filename=""Tellavia_IconTargetDebuffsMine.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetWeaknesses.xml""/-->", "<Window filename=""Tellavia_IconTargetWeaknesses.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconBuffsAndDebuffs.xml""/-->", "<Window filename=""Tellavia_IconBuffsAndDebuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconMaintainedAbilities.xml""/-->", "<Window filename=""Tellavia_IconMaintainedAbilities.xml""/>")
                    ' The _16 lines start here. They are the exact inverses of the last six lines
                    ' of the Small branch below.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetBuffs_16.xml""/>", "<!--Window filename=""Tellavia_IconTargetBuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetDebuffs_16.xml""/>", "<!--Window filename=""Tellavia_IconTargetDebuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetDebuffsMine_16.xml""/>", "<!--Window filename=""Tellavia_IconTargetDebuffsMine_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetWeaknesses_16.xml""/>", "<!--Window filename=""Tellavia_IconTargetWeaknesses_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconBuffsAndDebuffs_16.xml""/>", "<!--Window filename=""Tellavia_IconBuffsAndDebuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconMaintainedAbilities_16.xml""/>", "<!--Window filename=""Tellavia_IconMaintainedAbilities_16.xml""/-->")
                End If
                ' Small is the reverse of Standard: the six unsuffixed icon windows go off and the
                ' six _16 windows come on.
                If IconBuffs = "Small" Then
                    ' IconBuffs and TextBuffs are separate fields, so the icon windows and the
                    ' text buff windows can be set to different sizes in one run.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetBuffs.xml""/>", "<!--Window filename=""Tellavia_IconTargetBuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetDebuffs.xml""/>", "<!--Window filename=""Tellavia_IconTargetDebuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetDebuffsMine.xml""/>", "<!--Window filename=""Tellavia_IconTargetDebuffsMine.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconTargetWeaknesses.xml""/>", "<!--Window filename=""Tellavia_IconTargetWeaknesses.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconBuffsAndDebuffs.xml""/>", "<!--Window filename=""Tellavia_IconBuffsAndDebuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_IconMaintainedAbilities.xml""/>", "<!--Window filename=""Tellavia_IconMaintainedAbilities.xml""/-->")

                    ' The _16 icon windows come on only after the unsuffixed ones are commented
                    ' out. The two groups share no tag, so the order does not change the result.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetBuffs_16.xml""/-->", "<Window filename=""Tellavia_IconTargetBuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetDebuffs_16.xml""/-->", "<Window filename=""Tellavia_IconTargetDebuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetDebuffsMine_16.xml""/-->", "<Window filename=""Tellavia_IconTargetDebuffsMine_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconTargetWeaknesses_16.xml""/-->", "<Window filename=""Tellavia_IconTargetWeaknesses_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconBuffsAndDebuffs_16.xml""/-->", "<Window filename=""Tellavia_IconBuffsAndDebuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_IconMaintainedAbilities_16.xml""/-->", "<Window filename=""Tellavia_IconMaintainedAbilities_16.xml""/>")
                End If
            End If
            ' TextBuffs has two values that act, Small and Standard. Any other value leaves all
            ' thirty-eight text buff entries as they are.
            If TextBuffs <> "Ignore" Then
                ' Nineteen text buff windows exist in an unsuffixed and a _16 form. Small comments
                ' out the unsuffixed nineteen and switches the _16 nineteen on.
                If TextBuffs = "Small" Then
                    ' The nineteen unsuffixed entries fall into three groups by name: six ending
                    ' in Up, six ending in Scroll and seven with neither. TargetDebuffsMine
                    ' appears in the Scroll and plain groups but not in Up. TargetWeaknesses
                    ' appears in the Up and plain groups but not in Scroll.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextBuffsUp.xml""/>", "<!--Window filename=""Tellavia_TextBuffsUp.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextDebuffsUp.xml""/>", "<!--Window filename=""Tellavia_TextDebuffsUp.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextMaintainedAbilitiesUp.xml""/>", "<!--Window filename=""Tellavia_TextMaintainedAbilitiesUp.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetBuffsUp.xml""/>", "<!--Window filename=""Tellavia_TextTargetBuffsUp.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsUp.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsUp.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetWeaknessesUp.xml""/>", "<!--Window filename=""Tellavia_TextTargetWeaknessesUp.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextBuffsScroll.xml""/>", "<!--Window filename=""Tellavia_TextBuffsScroll.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextDebuffsScroll.xml""/>", "<!--Window filename=""Tellavia_TextDebuffsScroll.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextMaintainedAbilitiesScroll.xml""/>", "<!--Window filename=""Tellavia_TextMaintainedAbilitiesScroll.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetBuffsScroll.xml""/>", "<!--Window filename=""Tellavia_TextTargetBuffsScroll.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsScroll.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsScroll.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsMineScroll.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsMineScroll.xml""/-->")
                    ' Example: a Standard run left all nineteen unsuffixed entries live. This line
                    ' and the eighteen around it comment them all out, and the _16 group below
                    ' brings the nineteen _16 entries in.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextBuffs.xml""/>", "<!--Window filename=""Tellavia_TextBuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextDebuffs.xml""/>", "<!--Window filename=""Tellavia_TextDebuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextMaintainedAbilities.xml""/>", "<!--Window filename=""Tellavia_TextMaintainedAbilities.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetBuffs.xml""/>", "<!--Window filename=""Tellavia_TextTargetBuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffs.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffs.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsMine.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsMine.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetWeaknesses.xml""/>", "<!--Window filename=""Tellavia_TextTargetWeaknesses.xml""/-->")

                    ' These entries come on only if the index holds them in the commented form;
                    ' anything not found is left unchanged.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextBuffsUp_16.xml""/-->", "<Window filename=""Tellavia_TextBuffsUp_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextDebuffsUp_16.xml""/-->", "<Window filename=""Tellavia_TextDebuffsUp_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextMaintainedAbilitiesUp_16.xml""/-->", "<Window filename=""Tellavia_TextMaintainedAbilitiesUp_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetBuffsUp_16.xml""/-->", "<Window filename=""Tellavia_TextTargetBuffsUp_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsUp_16.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsUp_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetWeaknessesUp_16.xml""/-->", "<Window filename=""Tellavia_TextTargetWeaknessesUp_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextBuffsScroll_16.xml""/-->", "<Window filename=""Tellavia_TextBuffsScroll_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextDebuffsScroll_16.xml""/-->", "<Window filename=""Tellavia_TextDebuffsScroll_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextMaintainedAbilitiesScroll_16.xml""/-->", "<Window filename=""Tellavia_TextMaintainedAbilitiesScroll_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetBuffsScroll_16.xml""/-->", "<Window filename=""Tellavia_TextTargetBuffsScroll_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsScroll_16.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsScroll_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsMineScroll_16.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsMineScroll_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextBuffs_16.xml""/-->", "<Window filename=""Tellavia_TextBuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextDebuffs_16.xml""/-->", "<Window filename=""Tellavia_TextDebuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextMaintainedAbilities_16.xml""/-->", "<Window filename=""Tellavia_TextMaintainedAbilities_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetBuffs_16.xml""/-->", "<Window filename=""Tellavia_TextTargetBuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffs_16.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffs_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsMine_16.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsMine_16.xml""/>")
                    ' After this last line, a text buff window is live in its _16 form only if the
                    ' index held that form commented. A _16 entry missing from the index leaves
                    ' that window with neither size live.
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetWeaknesses_16.xml""/-->", "<Window filename=""Tellavia_TextTargetWeaknesses_16.xml""/>")
                End If
                ' Standard is the mirror of Small. The first nineteen lines bring the unsuffixed
                ' entries back from their commented form, and the nineteen after the blank line
                ' comment out the _16 entries. Example: after a Small run,
                ' Tellavia_TextBuffsUp.xml is commented and Tellavia_TextBuffsUp_16.xml is live;
                ' this branch swaps both.
                If TextBuffs = "Standard" Then
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextBuffsUp.xml""/-->", "<Window filename=""Tellavia_TextBuffsUp.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextDebuffsUp.xml""/-->", "<Window filename=""Tellavia_TextDebuffsUp.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextMaintainedAbilitiesUp.xml""/-->", "<Window filename=""Tellavia_TextMaintainedAbilitiesUp.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetBuffsUp.xml""/-->", "<Window filename=""Tellavia_TextTargetBuffsUp.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsUp.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsUp.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetWeaknessesUp.xml""/-->", "<Window filename=""Tellavia_TextTargetWeaknessesUp.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextBuffsScroll.xml""/-->", "<Window filename=""Tellavia_TextBuffsScroll.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextDebuffsScroll.xml""/-->", "<Window filename=""Tellavia_TextDebuffsScroll.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextMaintainedAbilitiesScroll.xml""/-->", "<Window filename=""Tellavia_TextMaintainedAbilitiesScroll.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetBuffsScroll.xml""/-->", "<Window filename=""Tellavia_TextTargetBuffsScroll.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsScroll.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsScroll.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsMineScroll.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsMineScroll.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextBuffs.xml""/-->", "<Window filename=""Tellavia_TextBuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextDebuffs.xml""/-->", "<Window filename=""Tellavia_TextDebuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextMaintainedAbilities.xml""/-->", "<Window filename=""Tellavia_TextMaintainedAbilities.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetBuffs.xml""/-->", "<Window filename=""Tellavia_TextTargetBuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffs.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffs.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetDebuffsMine.xml""/-->", "<Window filename=""Tellavia_TextTargetDebuffsMine.xml""/>")
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_TextTargetWeaknesses.xml""/-->", "<Window filename=""Tellavia_TextTargetWeaknesses.xml""/>")

                    ' The _16 group is commented only after the unsuffixed group is restored. The
                    ' two groups share no tag, so reversing the order would give the same text.
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextBuffsUp_16.xml""/>", "<!--Window filename=""Tellavia_TextBuffsUp_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextDebuffsUp_16.xml""/>", "<!--Window filename=""Tellavia_TextDebuffsUp_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextMaintainedAbilitiesUp_16.xml""/>", "<!--Window filename=""Tellavia_TextMaintainedAbilitiesUp_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetBuffsUp_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetBuffsUp_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsUp_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsUp_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetWeaknessesUp_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetWeaknessesUp_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextBuffsScroll_16.xml""/>", "<!--Window filename=""Tellavia_TextBuffsScroll_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextDebuffsScroll_16.xml""/>", "<!--Window filename=""Tellavia_TextDebuffsScroll_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextMaintainedAbilitiesScroll_16.xml""/>", "<!--Window filename=""Tellavia_TextMaintainedAbilitiesScroll_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetBuffsScroll_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetBuffsScroll_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsScroll_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsScroll_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsMineScroll_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsMineScroll_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextBuffs_16.xml""/>", "<!--Window filename=""Tellavia_TextBuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextDebuffs_16.xml""/>", "<!--Window filename=""Tellavia_TextDebuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextMaintainedAbilities_16.xml""/>", "<!--Window filename=""Tellavia_TextMaintainedAbilities_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetBuffs_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetBuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffs_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffs_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetDebuffsMine_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetDebuffsMine_16.xml""/-->")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_TextTargetWeaknesses_16.xml""/>", "<!--Window filename=""Tellavia_TextTargetWeaknesses_16.xml""/-->")
                End If
            End If
            ' BuffBar chooses between two buffer hotbar windows, Tellavia_BufferHotbar.xml and
            ' Tellavia_BufferHotbar_16.xml. TallaTec makes the _16 one live and Normal makes the
            ' unsuffixed one live. Any other value besides Ignore also changes nothing.
            If BuffBar <> "Ignore" Then
                ' Example: after a Normal run Tellavia_BufferHotbar.xml is live. These two lines
                ' make Tellavia_BufferHotbar_16.xml live and comment out the unsuffixed one,
                ' leaving one buffer hotbar on.
                If BuffBar = "TallaTec" Then
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_BufferHotbar_16.xml""/-->", "<Window filename=""Tellavia_BufferHotbar_16.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_BufferHotbar.xml""/>", "<!--Window filename=""Tellavia_BufferHotbar.xml""/-->")
                End If
                ' Normal is the exact inverse of TallaTec, so switching back and forth between the
                ' two restores each entry's earlier text.
                If BuffBar = "Normal" Then
                    IndexFile = Replace(IndexFile, "<!--Window filename=""Tellavia_BufferHotbar.xml""/-->", "<Window filename=""Tellavia_BufferHotbar.xml""/>")
                    IndexFile = Replace(IndexFile, "<Window filename=""Tellavia_BufferHotbar_16.xml""/>", "<!--Window filename=""Tellavia_BufferHotbar_16.xml""/-->")
                End If
            End If
            ' GearSwitch has no "Ignore" check. Only "On" and "Off" act, and any other value
            ' leaves GearSwitcher.xml in whichever form it already has.
            If GearSwitch = "On" Then
                ' Example: the commented GearSwitcher.xml tag becomes the live one.
                ' GearSwitcher.xml has no alternative window, so On and Off only toggle this one
                ' entry.
                IndexFile = Replace(IndexFile, "<!--Window filename=""GearSwitcher.xml""/-->", "<Window filename=""GearSwitcher.xml""/>")
            End If
            ' Turning the switcher off only comments out a live entry; an entry that is already
            ' commented is not matched.
            If GearSwitch = "Off" Then
                IndexFile = Replace(IndexFile, "<Window filename=""GearSwitcher.xml""/>", "<!--Window filename=""GearSwitcher.xml""/-->")
            End If
            ' The whole file is replaced with the edited text, since append is False. This is the
            ' only write of the index, and it comes after every section and after the texture
            ' copy. An exception anywhere above therefore leaves the index on disk as it was read,
            ' while a texture already swapped stays swapped.
            My.Computer.FileSystem.WriteAllText(IndexFileName, IndexFile, False)
            ' The settings are saved only after the index write has returned. If that write
            ' throws, the settings file is not updated either.
            CreateConfigFile()

            ' Reached only when both the index write and CreateConfigFile have returned without
            ' throwing.
            MsgBox("Index.xml and configuration file are updated with selections.", MsgBoxStyle.OkCancel, "Done")
        End If
    End Sub
End Class
