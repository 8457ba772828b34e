''' <summary>
''' Main MDI window of an M-Bus meter reading program, which hosts the reading, settings and about
''' forms as child windows. On load it quits if another process with the same name is running, and
''' it disables the menu. It then loads settings and reads the brand name into mbus.customer_type
''' from a text file beside the executable, creating that file if it is missing. Next it applies the
''' language texts and the brand background and starts Timer1. The first timer tick runs the update
''' check through frmmbusokuma and only then enables the menu. The shared state is mbus.language and
''' mbus.customer_type, and init_language depends on both being set first.
''' </summary>
Public Class MDIParent1
    Dim origWidth As Integer = 1934
    Dim origHeight As Integer = 968
    Private m_ChildFormNumber As Integer
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim saveFileDialog As New SaveFileDialog()
        ' Each filter entry is a display text and a pattern separated by "|". The first pair, text
        ' files, is the one selected when the dialog opens.
        saveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        saveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        If (saveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim Filename As String = saveFileDialog.FileName
        End If
    End Sub

    Private Sub ExitToolsStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' LayoutMdi arranges only the MDI child windows. The parent's size and position are
        ' unchanged.
        LayoutMdi(MdiLayout.Cascade)
    End Sub

    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.TileVertical)
    End Sub

    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.TileHorizontal)
    End Sub

    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub

    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
    End Sub


    Private Sub MDIParent1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' End stops the process at once, so no later load steps or close events run for this
        ' second copy.
        If PrevInstance() Then
            End
        End If

        Me.StartPosition = FormStartPosition.CenterScreen
        Me.WindowState = FormWindowState.Maximized
        ' The menu stays disabled until Timer1_Tick has finished the first update check. This
        ' keeps child forms from opening while that check runs.
        Me.MenuStrip.Enabled = False


        load_settings()


        ' The file is read as plain text whatever its extension, and each line is taken as a brand
        ' name.
        Dim strDeviceFilePath As String = My.Application.Info.DirectoryPath & "\tmocu.dll"

        If System.IO.File.Exists(strDeviceFilePath) Then
            ' Any failure while reading ends the program. Only a missing file falls back to the
            ' default brand.
            Try
                Dim objReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(strDeviceFilePath)
                ' Every line overwrites customer_type, so the last line wins. An empty file leaves
                ' customer_type at whatever value it had before.
                While Not objReader.EndOfStream
                    mbus.customer_type = objReader.ReadLine()
                End While
                objReader.Close()
            Catch ex As Exception
                End
            End Try
        Else
            Try
                ' A missing file is created with the default brand name. If the write fails, the
                ' default brand is used for this run and the start goes on.
                Dim objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(strDeviceFilePath, True)
                objWriter.WriteLine("EVVORIA")
                objWriter.Close()
                mbus.customer_type = "EVVORIA"
            Catch ex As Exception
                mbus.customer_type = "EVVORIA"
            End Try
        End If

        ' This must run after customer_type is set, because both the title and the background
        ' image are chosen from it.
        init_language()

        ' This centres Panel1 horizontally in the window. For example, a width of 1000 and a panel
        ' width of 300 give 500 - 150 = 350.
        Me.Panel1.Left = (Me.Width / 2) - (Me.Panel1.Width / 2)

        ' The update check is deferred to the first timer tick, so the load handler can finish
        ' first.
        Me.Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Language 0 sets Turkish texts and language 1 sets English texts. Any other value leaves
    ''' every text as it was. The brand comparison is case-sensitive, and an unlisted brand keeps
    ''' the current background image.
    ''' </summary>
    Public Sub init_language()
        If mbus.language = 0 Then
            Me.Label1.Text = "Güncelleme Denetleniyor"
            Me.İşlemlerToolStripMenuItem.Text = "İşlemler"
            Me.SayaçEklemeToolStripMenuItem.Text = "Sayaç İşlemleri"
            Me.OkumaİşlemleriToolStripMenuItem.Text = "Okuma İşlemleri"
            Me.ManuelOkumaToolStripMenuItem.Text = "Manuel Okuma"
            Me.MBusOkumaToolStripMenuItem.Text = "M-Bus Okuma"
            Me.DosyadanVeriAlmaToolStripMenuItem.Text = "Dosyadan Veri Alma"
            Me.ToolsMenu.Text = "Araçlar"
            Me.OptionsToolStripMenuItem.Text = "Ayarlar"
            Me.HelpMenu.Text = "Yardım"
            Me.AboutToolStripMenuItem.Text = "Hakkında"
            Me.GüncellemeAraToolStripMenuItem.Text = "Güncelleme Ara"
            Me.Text = mbus.customer_type + " MBUS OKUMA" + " Versiyon " + My.Application.Info.Version.ToString()
        ElseIf mbus.language = 1 Then
            Me.Label1.Text = "Checking For Update"
            Me.İşlemlerToolStripMenuItem.Text = "Tasks"
            Me.SayaçEklemeToolStripMenuItem.Text = "Meter Tasks"
            Me.OkumaİşlemleriToolStripMenuItem.Text = "Reading Tasks"
            Me.ManuelOkumaToolStripMenuItem.Text = "Manual Reading"
            Me.MBusOkumaToolStripMenuItem.Text = "M-Bus Reading"
            Me.DosyadanVeriAlmaToolStripMenuItem.Text = "Import From File"
            Me.ToolsMenu.Text = "Tools"
            Me.OptionsToolStripMenuItem.Text = "Settings"
            Me.HelpMenu.Text = "Help"
            Me.AboutToolStripMenuItem.Text = "About"
            Me.GüncellemeAraToolStripMenuItem.Text = "Check for Updates"
            Me.Text = mbus.customer_type + " MBUS READER" + " Version " + My.Application.Info.Version.ToString()
        End If

        If mbus.customer_type = "EVVORIA" Then
            Me.BackgroundImage = PictureBox1.Image
        ElseIf mbus.customer_type = "EVDALIX" Then
            Me.BackgroundImage = PictureBox2.Image
        ElseIf mbus.customer_type = "PELLAREX" Then
            Me.BackgroundImage = PictureBox3.Image
        End If

    End Sub
    Function PrevInstance() As Boolean
        ' GetProcessesByName includes this process. With one copy running the array has one
        ' element, UBound is 0, and the result is False. A second copy gives UBound 1 and True.
        If UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName)) > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub OkumaAyarlarıToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MBusOkumaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MBusOkumaToolStripMenuItem.Click

        ' Each click creates a new reading window, so repeated clicks open several copies.
        Dim FRMM2 As New frmmbusokuma
        FRMM2.MdiParent = Me
        FRMM2.Show()

    End Sub

    Private Sub GüncellemeAraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GüncellemeAraToolStripMenuItem.Click

        ' Only MDI children are minimised. Other open forms are left alone.
        For Each frm As Form In Application.OpenForms
            If frm.IsMdiChild Then
                frm.WindowState = FormWindowState.Minimized
            End If
        Next

        Me.MenuStrip.Enabled = False
        If mbus.language = 0 Then
            Me.Label1.Text = "Güncelleme Denetleniyor"
        ElseIf mbus.language = 1 Then
            Me.Label1.Text = "Checking For Update"
        End If

        Me.Panel1.Visible = True



        ' Both calls go through the default instance of frmmbusokuma, not through a child window
        ' opened from the menu.
        frmmbusokuma.delayms(10)
        frmmbusokuma.CheckForUpdates()
        ' The menu is enabled again only after CheckForUpdates returns.
        Me.MenuStrip.Enabled = True

    End Sub

    Private Sub HelpMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpMenu.Click

    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click

        Dim FRMM3 As New AboutBox1
        FRMM3.MdiParent = Me
        FRMM3.Show()

    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is turned off first, so the update check runs only once per start.
        Me.Timer1.Enabled = False
        Me.Panel1.Visible = True

        frmmbusokuma.CheckForUpdates()
        Me.MenuStrip.Enabled = True

    End Sub

    Private Sub MDIParent1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub MenuStrip_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles MenuStrip.ItemClicked

    End Sub

    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click

        ' Close all child forms of the parent.
        For Each ChildForm As Form In Me.MdiChildren
            ChildForm.Close()
        Next
        Dim FRMM9 As New frmcomset
        FRMM9.MdiParent = Me
        FRMM9.Show()
    End Sub

    Private Sub ToolsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolsMenu.Click

    End Sub


End Class
