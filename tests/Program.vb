' Starts the program's main form as the VB application framework does, on clean files.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Program
    Public ReadOnly Version As String = GetType(MDIParent1).Assembly.GetName().Version.ToString()
    Public ReadOnly Stubs As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs"))

    Public Function AppFile(ByVal name As String) As String
        Return MBUSOkuma.My.MyProject.Application.Info.DirectoryPath & "\" & name
    End Function

    ' Writes (or, given Nothing, deletes) the brand and settings files, then shows a new main
    ' form and waits until its first update check has enabled the menu.
    Public Function StartMain(ByVal brand As String, ByVal settings As String) As MDIParent1
        For Each pair In {Tuple.Create("tmocu.dll", brand), Tuple.Create("mbusokuma.ini", settings)}
            IO.File.Delete(AppFile(pair.Item1))
            If pair.Item2 IsNot Nothing Then IO.File.WriteAllText(AppFile(pair.Item1), pair.Item2)
        Next
        Return ShowMain()
    End Function

    Public Function ShowMain() As MDIParent1
        mbus.customer_type = "" : mbus.language = 0 : mbus.port_name = "COM1" : mbus.baud_rate = 2400 : mbus.update_address = ""
        MBUSOkuma.My.MyProject.Forms.MDIParent1 = Nothing
        Dim main As MDIParent1 = MBUSOkuma.My.MyProject.Forms.MDIParent1
        main.Show()
        WaitFor(Function() main.MenuStrip.Enabled)
        Return main
    End Function

    Public Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim watch As Stopwatch = Stopwatch.StartNew()
        Do Until done() OrElse watch.ElapsedMilliseconds > 15000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Function StartStub(ByVal file As String, ByVal arguments As String) As Process
        Return Process.Start(New ProcessStartInfo(IO.Path.Combine(Stubs, file), arguments) With {.UseShellExecute = False})
    End Function
End Module
