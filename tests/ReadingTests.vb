''' <summary>
''' Checks reading against a meter stub on a serial link, and checks decode_frame on a hand-built
''' frame. The first test drives the form through the main window's menu and buttons; the second
''' calls decode_frame directly with a frame from Frame.
''' </summary>
Public Class ReadingTests

    <Fact>
    Public Sub ReadsTwoStandInMetersAndTellsAnAddressWithNoMeter()
        Dim link = IO.Path.Combine(IO.Path.GetTempPath(), "mbus-test-tty")
        Dim meters = StartStub("meter.py", link & " 1:12345678:1234:5678:6550 7:87654321:42:100:2000")
        Try
            ' Reading starts only after the link path exists.
            WaitFor(Function() IO.File.Exists(link))
            Dim main = StartMain(Nothing, "language=1" & vbLf & "port=" & link)
            main.MBusOkumaToolStripMenuItem.PerformClick()
            Dim form = main.MdiChildren.OfType(Of frmmbusokuma).Single()
            For Each meter In {Tuple.Create(1, "12345678", "1234000"), Tuple.Create(7, "87654321", "42000")}
                form.nudAddress.Value = meter.Item1
                form.btnRead.PerformClick()
                Assert.Equal("Read address " & meter.Item1, form.lblStatus.Text)
                Assert.Contains("Ident. No: " & meter.Item2, form.lstResult.Items.Cast(Of String))
                Assert.Contains("Energy: " & meter.Item3 & " Wh", form.lstResult.Items.Cast(Of String))
            Next
            ' Address 3 has no meter, so the read ends at the 2 s limit with nothing received.
            form.nudAddress.Value = 3
            form.btnRead.PerformClick()
            Assert.Equal("No answer from address 3", form.lblStatus.Text)
            Assert.Empty(form.lstResult.Items)
            ' Changing the setting directly makes the next read open a path that does not exist.
            mbus.port_name = link & "-missing"
            form.btnRead.PerformClick()
            Assert.StartsWith("Cannot open port: ", form.lblStatus.Text)
        Finally
            meters.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' Wraps a body in 68 L L 68 … CS 16, with L the body length and CS its byte sum modulo 256.
    ''' </summary>
    Private Shared Function Frame(ByVal ParamArray body() As Byte) As Byte()
        Dim sum As Integer = body.Sum(Function(b) CInt(b))
        Return New Byte() {&H68, CByte(body.Length), CByte(body.Length), &H68}.Concat(body).Concat(New Byte() {CByte(sum Mod 256), &H16}).ToArray()
    End Function

    <Fact>
    Public Sub FramesAreCheckedAndIntegersBcdAndPowersDecoded()
        mbus.language = 1
        Dim form As New frmmbusokuma
        ' Header: ident 12345678, maker ABC; integer volume 12345 x 10^-3 m³; BCD 0651 x 10^-1 °C.
        Dim good = Frame(&H8, 5, &H72, &H78, &H56, &H34, &H12, &H43, &H4, 1, 4, 9, 0, 0, 0,
                         &H4, &H13, &H39, &H30, 0, 0, &HA, &H5A, &H51, &H6)
        Dim rows = form.decode_frame(good)
        Assert.Equal({"Ident. No: 12345678", "Manufacturer: ABC"}, rows.Take(2))
        ' Skip(7) passes the seven header rows; the expected texts use the current culture's
        ' number format, as the decoder does.
        Assert.Equal({"Volume: " & 12.345D & " m³", "Flow Temperature: " & 65.1D & " °C"}, rows.Skip(7))
        ' Flipping one bit of the checksum byte must make decode_frame reject the frame.
        good(good.Length - 2) = CByte(good(good.Length - 2) Xor 1)
        Assert.Null(form.decode_frame(good))
    End Sub

End Class
