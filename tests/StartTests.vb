Public Class StartTests

    <Fact>
    Public Sub FirstStartBacksUpTheIndexAndWritesTheConfigFromIt()
        Using shell As New Shell
            shell.Start()
            Assert.Equal(shell.Read("index.xml"), shell.Read("Backup_index.xml"))
            Dim config = shell.Read("TallaTec_Config.cfg")
            Assert.StartsWith("TallaTec Tellavia UI Configuration" & vbCrLf & "2.9" & vbCrLf, config.TrimStart(ChrW(&HFEFF)))
            For Each line In {"IconBuffs:Standard", "TextBuffs:Standard", "CraftingType:Default", "HotBarType:Default",
                              "QuestLogType:Default", "AbilitiesType:Default", "BankSize:Ignore", "QuestTracker:Default",
                              "GearSwitch:On", "GamingKey:Ignore"}
                Assert.Contains(vbCrLf & line & vbCrLf, config)
            Next
            Assert.Contains("Configuration Written", shell.Titles)
        End Using
    End Sub

    <Fact>
    Public Sub StartWithoutIndexShowsTheErrorAndClosesWritingNothing()
        Using shell As New Shell
            IO.File.Delete("index.xml")
            Dim form = shell.Start()
            Assert.Equal({"Error"}, shell.Titles)
            Assert.False(IO.File.Exists("Backup_index.xml"))
            Assert.False(IO.File.Exists("TallaTec_Config.cfg"))
            Assert.True(form.IsDisposed)
        End Using
    End Sub
End Class
