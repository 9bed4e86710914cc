''' <summary>
''' Checks what starting TBDSetup does with index.xml, Backup_index.xml and the config file in a
''' fresh shell folder. A first start backs up the index and writes the config, and a later start
''' follows an existing config of the same version. A missing index or a VGClient.ini naming another
''' shell changes the dialogs shown. Relative paths such as index.xml resolve into the shell's copy,
''' because Shell makes it the current directory.
''' </summary>
Public Class StartTests

    Private Const Config As String = "TallaTec_Config.cfg"

    <Fact>
    Public Sub FirstStartBacksUpTheIndexAndWritesTheConfigFromIt()
        Using shell As New Shell
            shell.Start()
            Assert.Equal(shell.Read("index.xml"), shell.Read("Backup_index.xml"))
            Dim written = shell.Read(Config)
            Assert.StartsWith("TallaTec Tellavia UI Configuration" & vbCrLf & "2.9" & vbCrLf, written)
            ' The config line at index 2 is joined to IxvoVex.exe with no separator added, and the
            ' result must point at the executable.
            Assert.True(IO.File.Exists(written.Split({vbCrLf}, StringSplitOptions.None)(2) & "IxvoVex.exe"))
            ' Each setting is wrapped in CRLF on both sides, so it must match a whole line and not
            ' only the start of a longer one.
            For Each line In {"IconBuffs:Standard", "TextBuffs:Standard", "CraftingType:Default", "HotBarType:Default",
                              "QuestLogType:Default", "AbilitiesType:Default", "BankSize:Ignore", "QuestTracker:Default",
                              "GearSwitch:On", "GamingKey:Ignore"}
                Assert.Contains(vbCrLf & line & vbCrLf, written)
            Next
            ' The exact list shows that no other dialog appeared, and each of these got the
            ' default OK.
            Assert.Equal({"Ignored Warning", "Some Windows not Changed", "Configuration Written"}, shell.Titles)
        End Using
    End Sub

    <Fact>
    Public Sub FirstStartWithAnotherShellActiveShowsTheVGClientNotice()
        Using shell As New Shell
            shell.Write("bin\VGClient.ini", "[Shell]" & vbCrLf & "ShellName=DefaultUI" & vbCrLf)
            shell.Start()
            Assert.Equal("TallaTec TellaviaUI Setup", shell.Titles.Last())
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutIndexShowsTheErrorAndClosesWritingNothing()
        Using shell As New Shell
            IO.File.Delete("index.xml")
            Dim form = shell.Start()
            ' Only the Error dialog appears, and the form has disposed itself by the time Start
            ' returns.
            Assert.Equal({"Error"}, shell.Titles)
            Assert.False(IO.File.Exists("Backup_index.xml"))
            Assert.False(IO.File.Exists(Config))
            Assert.True(form.IsDisposed)
        End Using
    End Sub

    <Fact>
    Public Sub LaterStartAsksForTheBackupAndFollowsTheConfig()
        Using shell As New Shell
            shell.Start()
            ' HotBarType is switched to 40 so the next start shows whether it follows the config
            ' or rebuilds it from the index.
            Dim kept = shell.Read(Config).Replace("HotBarType:Default", "HotBarType:40")
            shell.Write(Config, kept)
            shell.Titles.Clear()
            Dim form = shell.Start()
            ' Take(2) leaves room for later dialogs, as long as none of them is Configuration
            ' Written.
            Assert.Equal({"IxvoVex", "Overwrite Warning"}, shell.Titles.Take(2))
            Assert.DoesNotContain("Configuration Written", shell.Titles)
            Assert.True(form.HotBar_40.Checked)
            Assert.Equal(kept, shell.Read(Config))

            shell.Write("Backup_index.xml", "kept")
            ' OK answers the IxvoVex dialog and Cancel answers Overwrite Warning, so the backup
            ' keeps the text "kept".
            shell.Answer(DialogResult.OK)
            shell.Answer(DialogResult.Cancel)
            form = shell.Start()
            Assert.True(form.HotBar_40.Checked)
            Assert.Equal("kept", shell.Read("Backup_index.xml"))
        End Using
    End Sub

    <Fact>
    Public Sub ConfigOfAnotherVersionIsRebuiltFromTheIndex()
        Using shell As New Shell
            shell.Start()
            Dim first = shell.Read(Config)
            For Each version In {"2.91", "2.8"}
                ' The version is wrapped in CRLF so only the second line, 2.9, is replaced. Both
                ' 2.91 and 2.8 force a rebuild.
                shell.Write(Config, first.Replace(vbCrLf & "2.9" & vbCrLf, vbCrLf & version & vbCrLf).Replace("HotBarType:Default", "HotBarType:40"))
                shell.Titles.Clear()
                Dim form = shell.Start()
                Assert.Equal(first, shell.Read(Config))
                Assert.True(form.HotBar_Default.Checked)
                Assert.Contains("Configuration Written", shell.Titles)
                ' Compares two Booleans, so Incorrect Version must appear for 2.91 and must be
                ' absent for 2.8.
                Assert.Equal(version = "2.91", shell.Titles.Contains("Incorrect Version"))
            Next
        End Using
    End Sub
End Class
