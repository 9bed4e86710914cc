Imports IxvoVex.Tests.Shell

Public Class MakeChangesTests

    Private Shared ReadOnly TextWindows() As String = {"Tellavia_TextBuffsUp", "Tellavia_TextDebuffsUp", "Tellavia_TextMaintainedAbilitiesUp",
        "Tellavia_TextTargetBuffsUp", "Tellavia_TextTargetDebuffsUp", "Tellavia_TextTargetWeaknessesUp", "Tellavia_TextBuffsScroll",
        "Tellavia_TextDebuffsScroll", "Tellavia_TextMaintainedAbilitiesScroll", "Tellavia_TextTargetBuffsScroll", "Tellavia_TextTargetDebuffsScroll",
        "Tellavia_TextTargetDebuffsMineScroll", "Tellavia_TextBuffs", "Tellavia_TextDebuffs", "Tellavia_TextMaintainedAbilities",
        "Tellavia_TextTargetBuffs", "Tellavia_TextTargetDebuffs", "Tellavia_TextTargetDebuffsMine", "Tellavia_TextTargetWeaknesses"}
    Private Shared ReadOnly IconWindows() As String = {"Tellavia_IconTargetBuffs", "Tellavia_IconTargetDebuffs", "Tellavia_IconTargetDebuffsMine",
        "Tellavia_IconTargetWeaknesses", "Tellavia_IconBuffsAndDebuffs", "Tellavia_IconMaintainedAbilities"}

    ''' <summary>Asserts that the index holds each window, with the suffix, in the given form.</summary>
    Private Shared Sub AssertEntries(ByVal index As String, ByVal entry As Func(Of String, String), ByVal windows() As String, ByVal suffix As String)
        For Each window In windows
            Assert.Contains(entry(window & suffix & ".xml"), index)
        Next
    End Sub

    <Fact>
    Public Sub BuffBarSwitchesBothWaysAndStartsReadItBackFromTheIndex()
        Using shell As New Shell
            Dim form = shell.Start()
            Assert.Contains(vbCrLf & "BuffBar:Normal" & vbCrLf, shell.Read("TallaTec_Config.cfg"))
            Assert.True(form.BuffBar_Normal.Checked)

            form.BuffBar_TallaTec.Checked = True
            form.MakeChanges.PerformClick()
            IO.File.Delete("TallaTec_Config.cfg")
            form = shell.Start()
            Assert.Contains(vbCrLf & "BuffBar:TallaTec" & vbCrLf, shell.Read("TallaTec_Config.cfg"))

            form.BuffBar_Normal.Checked = True
            form.MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            Assert.Contains(Live("Tellavia_BufferHotbar.xml"), index)
            Assert.Contains(Off("Tellavia_BufferHotbar_16.xml"), index)
            IO.File.Delete("TallaTec_Config.cfg")
            shell.Start()
            Assert.Contains(vbCrLf & "BuffBar:Normal" & vbCrLf, shell.Read("TallaTec_Config.cfg"))
        End Using
    End Sub

    <Fact>
    Public Sub TextBuffsStandardAppliesWhileIconBuffsAreIgnored()
        Using shell As New Shell
            Dim form = shell.Start()
            form.BuffIcon_SmallTellavia.Checked = True
            form.BuffText_SmallTellavia.Checked = True
            form.MakeChanges.PerformClick()
            form.BuffIcon_Ignore.Checked = True
            form.BuffText_StandardTellavia.Checked = True
            form.MakeChanges.PerformClick()
            Dim index = shell.Read("index.xml")
            AssertEntries(index, AddressOf Live, TextWindows, "")
            AssertEntries(index, AddressOf Off, TextWindows, "_16")
            AssertEntries(index, AddressOf Live, IconWindows, "_16")
            AssertEntries(index, AddressOf Off, IconWindows, "")
        End Using
    End Sub
End Class
