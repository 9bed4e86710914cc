Public Class MenuTests

    <Fact>
    Public Sub RescanRewritesTheConfigFromTheIndexOnYesOnly()
        Using shell As New Shell
            Dim form = shell.Start()
            Dim config = shell.Read("TallaTec_Config.cfg")
            shell.Write("TallaTec_Config.cfg", "edited")
            form.HotBar_40.Checked = True
            shell.Answer(DialogResult.No)
            form.RescanConfigurationToolStripMenuItem.PerformClick()
            Assert.Equal("edited", shell.Read("TallaTec_Config.cfg"))
            shell.Answer(DialogResult.Yes)
            form.RescanConfigurationToolStripMenuItem.PerformClick()
            Assert.Equal(config, shell.Read("TallaTec_Config.cfg"))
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
    Public Sub CloseAsksAndClosesOnOkOnly()
        Using shell As New Shell
            Dim form = shell.Start()
            shell.Answer(DialogResult.Cancel)
            form.Button1.PerformClick()
            Assert.False(form.IsDisposed)
            form.Button1.PerformClick()
            Assert.True(form.IsDisposed)
            Assert.Equal({"Closing IxvoVex", "Closing IxvoVex"}, shell.Titles.Skip(3))
        End Using
    End Sub
End Class
