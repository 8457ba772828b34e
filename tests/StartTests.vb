''' <summary>
''' Checks the main window's start: the default brand and Turkish texts, surviving an unwritable
''' brand file, brand and language taken from files, and the About box.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub NewUserGetsEvvoriaInTurkishAndTheMenuAfterTheUpdateCheck()
        Dim main = StartMain(Nothing, Nothing)
        ' With no brand file, starting writes EVVORIA into tmocu.dll.
        Assert.Equal("EVVORIA", IO.File.ReadAllText(AppFile("tmocu.dll")).Trim())
        Assert.Equal("EVVORIA MBUS OKUMA Versiyon " & Version, main.Text)
        ' The default start uses PictureBox1's image as the background.
        Assert.Same(main.PictureBox1.Image, main.BackgroundImage)
        Assert.True(main.MenuStrip.Enabled)
        Assert.False(main.Panel1.Visible)
    End Sub

    <Fact>
    Public Sub BrandFileThatCannotBeWrittenStillGivesEvvoriaAndTheMenu()
        IO.File.Delete(AppFile("tmocu.dll")) : IO.File.Delete(AppFile("mbusokuma.ini"))
        IO.Directory.CreateDirectory(AppFile("tmocu.dll"))  ' a folder in its place: the write fails, even for root
        Try
            Dim main = ShowMain()
            Assert.True(main.MenuStrip.Enabled)
            Assert.Equal("EVVORIA MBUS OKUMA Versiyon " & Version, main.Text)
        Finally
            IO.Directory.Delete(AppFile("tmocu.dll"))
        End Try
    End Sub

    <Fact>
    Public Sub LastBrandLineAndEnglishSettingSetTitleMenusAndPicture()
        ' Of two brand lines, the last one names the product, and language=1 switches the title to
        ' English.
        Dim main = StartMain("EVVORIA" & vbLf & "EVDALIX" & vbLf, "language=1")
        Assert.Equal("EVDALIX MBUS READER Version " & Version, main.Text)
        Assert.Equal({"Tasks", "Tools", "Help"}, {main.İşlemlerToolStripMenuItem.Text, main.ToolsMenu.Text, main.HelpMenu.Text})
        ' The EVDALIX start in English uses PictureBox2's image instead.
        Assert.Same(main.PictureBox2.Image, main.BackgroundImage)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndOkClosesIt()
        Dim main = StartMain(Nothing, Nothing)
        main.AboutToolStripMenuItem.PerformClick()
        Dim box = main.MdiChildren.OfType(Of AboutBox1).Single()
        Assert.Equal("Versiyon " & Version, box.LabelVersion.Text)
        box.OKButton.PerformClick()
        ' OK disposes the box, as Close does for a form that is not modal.
        Assert.True(box.IsDisposed)
    End Sub

End Class
