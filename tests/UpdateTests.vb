''' <summary>
''' Runs the update check against a local HTTP stub three times: with a newer version, with the
''' program's own version, and with the server stopped.
''' </summary>
Public Class UpdateTests

    <Fact>
    Public Sub CheckForUpdatesTellsNewerUpToDateAndNoAnswer()
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "mbus-update")).FullName
        IO.File.WriteAllText(IO.Path.Combine(folder, "version.txt"), "9.0.0.0")
        Dim server = StartStub("update_server.sh", "8766 " & folder)
        Try
            ' Waits until the stub listens on 8766 or its process is gone, so a failed start does
            ' not stall for the full 15 s.
            WaitFor(Function() Not IO.Directory.Exists("/proc/" & server.Id) OrElse
                        Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpListeners().Any(Function(p) p.Port = 8766))
            Dim main = StartMain(Nothing, "update=http://127.0.0.1:8766/version.txt")
            Dim outcomes As New List(Of String)
            For Each served In {"9.0.0.0", Version, Nothing}
                ' Killing the server makes the third check fail to connect.
                If served Is Nothing Then server.Kill() : server.WaitForExit() Else IO.File.WriteAllText(IO.Path.Combine(folder, "version.txt"), served)
                main.GüncellemeAraToolStripMenuItem.PerformClick()
                outcomes.Add(main.Label1.Text)
                Assert.False(main.Panel1.Visible)
                Assert.True(main.MenuStrip.Enabled)
            Next
            ' The default language 0 keeps the messages in Turkish.
            Assert.Equal({"Yeni Sürüm Var: 9.0.0.0", "Program Güncel", "Güncelleme Denetlenemedi"}, outcomes)
        Finally
            If Not server.HasExited Then server.Kill()
        End Try
    End Sub

End Class
