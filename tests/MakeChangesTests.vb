Imports IxvoVex.Tests.Shell

Public Class MakeChangesTests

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
End Class
