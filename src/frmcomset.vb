''' <summary>
''' Edits the serial port, baud rate and language held in mbus. Load fills the controls from those
''' fields. Save writes them back, stores them in the settings file, relabels the main window and
''' closes the form.
''' </summary>
Public Class frmcomset

    Private Sub frmcomset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = lang("Ayarlar", "Settings")
        Me.lblPort.Text = lang("Seri Port", "Serial Port")
        Me.lblBaud.Text = lang("Hız (Baud)", "Baud Rate")
        Me.lblLanguage.Text = lang("Dil", "Language")
        Me.btnSave.Text = lang("Kaydet", "Save")
        ' The list holds the machine's ports and the current one, which may be typed in.
        Me.cmbPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        If Not Me.cmbPort.Items.Contains(mbus.port_name) Then Me.cmbPort.Items.Add(mbus.port_name)
        Me.cmbPort.Text = mbus.port_name
        Me.cmbBaud.SelectedItem = mbus.baud_rate.ToString()
        Me.cmbLanguage.SelectedIndex = If(mbus.language = 1, 1, 0)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        mbus.port_name = Me.cmbPort.Text
        ' With no baud entry selected, the previous rate stays.
        If Me.cmbBaud.SelectedIndex >= 0 Then mbus.baud_rate = CInt(Me.cmbBaud.SelectedItem)
        mbus.language = Me.cmbLanguage.SelectedIndex
        mbus.save_settings()
        ' This runs after language is set, because the menus are relabelled through lang, which
        ' reads that value.
        MDIParent1.init_language()
        Me.Close()
    End Sub

End Class
