Module mbus
    ' Brand name read from tmocu.dll by MDIParent1_Load.
    Public customer_type As String = ""
    ' 0 Turkish, 1 English.
    Public language As Integer = 0
    Public port_name As String = "COM1"
    Public baud_rate As Integer = 2400
    ' http:// address of the file that holds the newest version number.
    Public update_address As String = ""

    Public ReadOnly Property settings_file() As String
        Get
            Return My.Application.Info.DirectoryPath & "\mbusokuma.ini"
        End Get
    End Property

    ' Picks the text for the user's language.
    Public Function lang(ByVal turkish As String, ByVal english As String) As String
        If language = 1 Then Return english
        Return turkish
    End Function

    ' Reads "name=value" lines; a missing file, line or unreadable value keeps the default.
    Public Sub load_settings()
        If Not System.IO.File.Exists(settings_file) Then Exit Sub
        For Each line As String In System.IO.File.ReadAllLines(settings_file)
            Dim pair() As String = line.Split(New Char() {"="c}, 2)
            If pair.Length < 2 Then Continue For
            Dim value As String = pair(1).Trim()
            Dim number As Integer
            Select Case pair(0).Trim()
                Case "language"
                    If Integer.TryParse(value, number) Then language = number
                Case "port"
                    If value <> "" Then port_name = value
                Case "baud"
                    If Integer.TryParse(value, number) Then baud_rate = number
                Case "update"
                    update_address = value
            End Select
        Next
    End Sub

    Public Sub save_settings()
        System.IO.File.WriteAllLines(settings_file, New String() {"language=" & language, "port=" & port_name,
            "baud=" & baud_rate, "update=" & update_address})
    End Sub
End Module
