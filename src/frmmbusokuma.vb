''' <summary>
''' Reads one M-Bus meter over the serial port and lists its data, and also holds an update check
''' that reports into MDIParent1. btnRead_Click sends a request to the chosen primary address and
''' gathers the reply. It hands the reply to decode_frame, which validates the frame and turns its
''' header and records into text rows with help from number. delayms is the wait both paths use to
''' keep the window responsive.
''' </summary>
Public Class frmmbusokuma

    Private Sub frmmbusokuma_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = lang("M-Bus Okuma", "M-Bus Reading")
        Me.lblAddress.Text = lang("Birincil Adres", "Primary Address")
        Me.btnRead.Text = lang("Oku", "Read")
        Me.lblStatus.Text = ""
    End Sub

    ' Waits ms milliseconds while the program keeps handling its messages.
    Public Sub delayms(ByVal ms As Integer)
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do While watch.ElapsedMilliseconds < ms
            ' DoEvents keeps the window painting during the wait, and the 1 ms sleep stops the
            ' loop from spinning.
            Application.DoEvents()
            System.Threading.Thread.Sleep(1)
        Loop
    End Sub

    ' Compares the version number at mbus.update_address with this program's version, shows the
    ' outcome in MDIParent1.Label1 for a moment and hides MDIParent1.Panel1.
    Public Sub CheckForUpdates()
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(mbus.update_address)
            request.Timeout = 5000
            Dim newest As Version
            Using reader As New System.IO.StreamReader(request.GetResponse().GetResponseStream())
                newest = New Version(reader.ReadToEnd().Trim())
            End Using
            If newest > My.Application.Info.Version Then
                MDIParent1.Label1.Text = lang("Yeni Sürüm Var: ", "New Version Available: ") & newest.ToString()
            Else
                MDIParent1.Label1.Text = lang("Program Güncel", "Program Is Up To Date")
            End If
        Catch ex As Exception
            MDIParent1.Label1.Text = lang("Güncelleme Denetlenemedi", "Update Check Failed")
        End Try
        delayms(1500)
        MDIParent1.Panel1.Visible = False
    End Sub

    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        Dim address As Integer = CInt(nudAddress.Value)
        Dim answer As New List(Of Byte)
        Me.lstResult.Items.Clear()
        Me.lblStatus.Text = ""
        ' M-Bus framing uses 8 data bits, even parity and one stop bit.
        Dim port As New System.IO.Ports.SerialPort(mbus.port_name, mbus.baud_rate, System.IO.Ports.Parity.Even, 8, System.IO.Ports.StopBits.One)
        Try
            port.Open()
            ' REQ_UD2: 10 5B A CS 16
            port.Write(New Byte() {&H10, &H5B, CByte(address), CByte((&H5B + address) Mod 256), &H16}, 0, 5)
            Dim watch As Stopwatch = Stopwatch.StartNew()
            ' Byte 1 of a long frame is L, and the whole frame is L + 6 bytes. Reading stops once
            ' that many bytes arrive, or after 2 s when nothing complete comes.
            Do Until watch.ElapsedMilliseconds > 2000 OrElse (answer.Count > 1 AndAlso answer.Count >= answer(1) + 6)
                delayms(20)
                Do While port.BytesToRead > 0
                    answer.Add(CByte(port.ReadByte()))
                Loop
            Loop
        Catch ex As Exception
            ' Any failure while opening, writing or reading lands here, and Finally still closes
            ' the port before Exit Sub returns.
            Me.lblStatus.Text = lang("Port açılamadı: ", "Cannot open port: ") & ex.Message
            Exit Sub
        Finally
            port.Close()
        End Try
        ' decode_frame also returns Nothing for an empty answer, so the count is tested first.
        Dim rows As List(Of String) = decode_frame(answer.ToArray())
        If answer.Count = 0 Then
            Me.lblStatus.Text = lang("Cevap yok, adres ", "No answer from address ") & address
        ElseIf rows Is Nothing Then
            Me.lblStatus.Text = lang("Geçersiz cevap, adres ", "Invalid answer from address ") & address
        Else
            Me.lstResult.Items.AddRange(rows.ToArray())
            Me.lblStatus.Text = lang("Okundu, adres ", "Read address ") & address
        End If
    End Sub

    ' Checks an RSP_UD long frame (68 L L 68 C A CI data CS 16) and lists its header and records;
    ' Nothing when the frame fails a check.
    Public Function decode_frame(ByVal f() As Byte) As List(Of String)
        ' The frame needs matching start bytes and L fields, at least 9 bytes, and exactly L + 6
        ' bytes in total.
        If f.Length < 9 OrElse f(0) <> &H68 OrElse f(3) <> &H68 OrElse f(1) <> f(2) OrElse f.Length <> f(1) + 6 Then Return Nothing
        ' last indexes the final byte counted by L; the checksum is C, A, CI and all data bytes
        ' summed modulo 256.
        Dim last As Integer = f(1) + 3
        Dim sum As Integer = 0
        For k As Integer = 4 To last
            sum += f(k)
        Next
        If f(last + 1) <> sum Mod 256 OrElse f(last + 2) <> &H16 Then Return Nothing
        Dim rows As New List(Of String)
        Dim i As Integer = 7
        ' CI 72 brings a 12-byte fixed header, so the records start at index 19 instead of 7.
        If f(6) = &H72 AndAlso last >= 18 Then
            Dim maker As Integer = f(11) + f(12) * 256
            rows.Add(lang("Kimlik No: ", "Ident. No: ") & number(f, 7, 4, True).ToString("00000000"))
            ' The field holds three letters in five bits each, with 1 meaning A; 0443 hex splits
            ' into 1, 2 and 3, giving ABC.
            rows.Add(lang("Üretici: ", "Manufacturer: ") & Chr((maker >> 10 And 31) + 64) & Chr((maker >> 5 And 31) + 64) & Chr((maker And 31) + 64))
            rows.Add(lang("Versiyon: ", "Version: ") & f(13))
            rows.Add(lang("Ortam: ", "Medium: ") & f(14).ToString("X2"))
            rows.Add(lang("Erişim No: ", "Access No: ") & f(15))
            rows.Add(lang("Durum: ", "Status: ") & f(16).ToString("X2"))
            rows.Add(lang("İmza: ", "Signature: ") & f(18).ToString("X2") & f(17).ToString("X2"))
            i = 19
        End If
        ' Data bytes for the low 4 bits of the DIF; BCD for 9, A, B, C and E.
        Dim sizes() As Integer = {0, 1, 2, 3, 4, 4, 6, 8, 0, 1, 2, 3, 4, 0, 6, 0}
        Do While i <= last
            Dim code As Integer = f(i) And 15
            ' Codes 8, 13 and 15 have no size in the table, so decoding stops there.
            If code = 15 OrElse code = 8 OrElse code = 13 Then Exit Do
            Do While (f(i) And &H80) <> 0 AndAlso i < last
                i += 1
            Loop
            Dim vif As Integer = f(i + 1)
            i += 2
            ' Each byte with the extension bit set pulls one more VIFE in, leaving i on the first
            ' data byte.
            Do While (f(i - 1) And &H80) <> 0 AndAlso i <= last
                i += 1
            Loop
            Dim size As Integer = sizes(code)
            If i + size - 1 > last Then Return Nothing
            Dim value As Decimal
            If code = 5 Then
                value = CDec(BitConverter.ToSingle(f, i))
            Else
                ' Bit 3 set means BCD, so code 10 with bytes 51 06 reads as 651.
                value = number(f, i, size, (code And 8) <> 0)
            End If
            i += size
            Dim name As String = "VIF " & vif.ToString("X2")
            Dim unit As String = ""
            Dim power As Integer = 0
            Dim n As Integer = vif And 7
            ' n, the low three VIF bits, sets the exponent; VIF 13 is volume with power 3 - 6 =
            ' -3, so 12345 becomes 12.345 m³.
            Select Case vif And &H7F
                Case &H0 To &H7
                    name = lang("Enerji", "Energy") : unit = "Wh" : power = n - 3
                Case &H8 To &HF
                    name = lang("Enerji", "Energy") : unit = "J" : power = n
                Case &H10 To &H17
                    name = lang("Hacim", "Volume") : unit = "m³" : power = n - 6
                Case &H18 To &H1F
                    name = lang("Kütle", "Mass") : unit = "kg" : power = n - 3
                Case &H28 To &H2F
                    name = lang("Güç", "Power") : unit = "W" : power = n - 3
                Case &H38 To &H3F
                    name = lang("Debi", "Volume Flow") : unit = "m³/h" : power = n - 6
                Case &H58 To &H5B
                    ' Temperatures use two bits: VIF 5A gives 2 - 3 = -1, so 651 becomes 65.1 °C.
                    name = lang("Gidiş Sıcaklığı", "Flow Temperature") : unit = "°C" : power = (n And 3) - 3
                Case &H5C To &H5F
                    name = lang("Dönüş Sıcaklığı", "Return Temperature") : unit = "°C" : power = (n And 3) - 3
                Case &H60 To &H63
                    name = lang("Sıcaklık Farkı", "Temperature Difference") : unit = "K" : power = (n And 3) - 3
                Case &H78
                    name = lang("Üretim No", "Fabrication No")
            End Select
            ' An unknown VIF keeps its hex name, power 0 and no unit, and Trim drops the trailing
            ' space.
            rows.Add((name & ": " & (value * CDec(10 ^ power)).ToString() & " " & unit).Trim())
        Loop
        Return rows
    End Function

    ' Reads size bytes from f(start), least significant first, as a binary or a BCD number.
    Private Function number(ByVal f() As Byte, ByVal start As Integer, ByVal size As Integer, ByVal bcd As Boolean) As Decimal
        Dim value As Decimal = 0
        ' The loop starts at the most significant byte, so BCD bytes 78 56 34 12 build 12, 1234,
        ' 123456 and then 12345678.
        For k As Integer = start + size - 1 To start Step -1
            If bcd Then
                value = value * 100 + (f(k) >> 4) * 10 + (f(k) And 15)
            Else
                value = value * 256 + f(k)
            End If
        Next
        Return value
    End Function

End Class
