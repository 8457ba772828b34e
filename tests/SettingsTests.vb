''' <summary>
''' Checks that settings saved through frmcomset relabel the main window at once and read back from
''' the file, and that bad lines in the file leave the defaults in place.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SavedSettingsSwitchTheMenusAtOnceAndLoadAgain()
        Dim main = StartMain(Nothing, Nothing)
        main.OptionsToolStripMenuItem.PerformClick()
        Dim form = main.MdiChildren.OfType(Of frmcomset).Single()
        form.cmbPort.Text = "/tmp/ttyMBUS"
        form.cmbBaud.SelectedItem = "9600"
        form.cmbLanguage.SelectedIndex = 1
        form.btnSave.PerformClick()
        Assert.Equal({"Tasks", "Tools", "Help"}, {main.İşlemlerToolStripMenuItem.Text, main.ToolsMenu.Text, main.HelpMenu.Text})
        Assert.Equal("EVVORIA MBUS READER Version " & Version, main.Text)
        ' Resetting the fields first proves the values come back from the file, not from memory.
        mbus.language = 0 : mbus.port_name = "COM1" : mbus.baud_rate = 2400
        mbus.load_settings()
        Assert.Equal({"1", "/tmp/ttyMBUS", "9600"}, {mbus.language.ToString(), mbus.port_name, mbus.baud_rate.ToString()})
    End Sub

    <Fact>
    Public Sub DamagedOrMissingLinesKeepTheDefaults()
        StartMain(Nothing, "language=x" & vbLf & "baud=" & vbLf & "port=COM7" & vbLf & "nonsense")
        ' language=x and an empty baud fail TryParse, and a line without = is skipped.
        Assert.Equal({"0", "COM7", "2400", ""}, {mbus.language.ToString(), mbus.port_name, mbus.baud_rate.ToString(), mbus.update_address})
    End Sub

End Class
