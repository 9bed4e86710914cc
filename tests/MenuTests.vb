''' <summary>
''' Drives the menu items and the close button of a started TBDSetup form through Shell. Answers are
''' queued before each PerformClick, because the click returns only after the shell's timer has
''' answered every modal dialog it opens. The timer uses the queued answers in order and gives OK
''' once the queue is empty. Each test then checks the files in the shell's temporary folder, the
''' recorded dialog titles or the form's state.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub RescanRewritesTheConfigFromTheIndexOnYesOnly()
        Using shell As New Shell
            Dim form = shell.Start()
            Dim config = shell.Read("TallaTec_Config.cfg")
            shell.Write("TallaTec_Config.cfg", "edited")
            form.HotBar_40.Checked = True
            form.Craft_Ignore.Checked = True
            ' The first start's dialogs have already taken default OK answers, so this No reaches
            ' the rescan question and the edited config must survive.
            shell.Answer(DialogResult.No)
            form.RescanConfigurationToolStripMenuItem.PerformClick()
            Assert.Equal("edited", shell.Read("TallaTec_Config.cfg"))
            shell.Answer(DialogResult.Yes)
            form.RescanConfigurationToolStripMenuItem.PerformClick()
            Assert.Equal(config, shell.Read("TallaTec_Config.cfg"))
            ' Yes rewrites the config from the index and resets the two checkboxes set above, so
            ' the hot bar is back on Default.
            Assert.True(form.HotBar_Default.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheAboutNotice()
        Using shell As New Shell
            Dim form = shell.Start()
            form.AboutToolStripMenuItem.PerformClick()
            Assert.Equal("About", shell.Titles.Last())
        End Using
    End Sub

    <Fact>
    Public Sub WindowEditorIsStartedFromTheWorkingFolder()
        Using shell As New Shell
            Dim form = shell.Start()
            form.RunZephToolStripMenuItem.PerformClick()
            Dim log = IO.Path.Combine(shell.Folder, "ZephsWebWindowEditor.log")
            Dim started = False
            ' Polls up to 100 times with 100 ms sleeps, about ten seconds, since the log may
            ' appear only after the click has returned.
            For waited = 1 To 100
                started = IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).StartsWith("started")
                If started Then
                    Exit For
                End If
                Threading.Thread.Sleep(100)
            Next
            Assert.True(started)
        End Using
    End Sub

    <Fact>
    Public Sub SetupCopiesMissingPresetsAndAsksBeforeOverwritingOnYesOnly()
        Using shell As New Shell
            Dim form = shell.Start()
            ' These presets go into the test binary's User folder, outside Shell.Folder, so the
            ' test deletes them itself at the end.
            Dim presets = {"UserTallatecG15.ini", "UserTallatecG19.ini", "UserTallatecN52.ini", "UILoader1", "UILoader2", "UILoader3", "UILoader4", "UILoader5", "UILoader6"}
            For Each preset In presets
                IO.File.WriteAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "User\" & preset), "new " & preset)
            Next
            shell.Write("bin\UILoader1", "mine")
            form.SetupTallaTecTellaviaToolStripMenuItem.Enabled = True
            shell.Titles.Clear()
            ' Three dialogs follow: Yes, No, then the default OK. UILoader1 keeps "mine" while the
            ' missing UILoader2 is copied, so the existing file's question is the one declined.
            shell.Answer(DialogResult.Yes)
            shell.Answer(DialogResult.No)
            form.SetupTallaTecTellaviaToolStripMenuItem.PerformClick()
            Assert.Equal(3, shell.Titles.Count)
            Assert.Equal("mine", shell.Read("bin\UILoader1"))
            Assert.Equal("new UILoader2", shell.Read("bin\UILoader2"))

            shell.Write("bin\UILoader2", "mine")
            ' Titles are not cleared, so 15 is the 3 earlier titles plus 12 here: the six queued
            ' answers and six default OKs. Now UILoader1 is overwritten and UILoader2 is kept.
            For Each reply In {DialogResult.Yes, DialogResult.Yes, DialogResult.No, DialogResult.No, DialogResult.No, DialogResult.Yes}
                shell.Answer(reply)
            Next
            form.SetupTallaTecTellaviaToolStripMenuItem.PerformClick()
            Assert.Equal(15, shell.Titles.Count)
            Assert.Equal("new UILoader1", shell.Read("bin\UILoader1"))
            Assert.Equal("mine", shell.Read("bin\UILoader2"))
            ' Shell.Dispose deletes only its own folder, so the base-directory presets are removed
            ' here.
            For Each preset In presets
                IO.File.Delete(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "User\" & preset))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub CloseAsksAndClosesOnOkOnly()
        Using shell As New Shell
            Dim form = shell.Start()
            ' Cancel answers the first close prompt and the form stays open. The second prompt
            ' gets the default OK and disposes the form.
            shell.Answer(DialogResult.Cancel)
            form.Button1.PerformClick()
            Assert.False(form.IsDisposed)
            form.Button1.PerformClick()
            Assert.True(form.IsDisposed)
            ' Skip(3) passes over the first start's three dialogs: Ignored Warning, Some Windows
            ' not Changed and Configuration Written.
            Assert.Equal({"Closing IxvoVex", "Closing IxvoVex"}, shell.Titles.Skip(3))
        End Using
    End Sub
End Class
