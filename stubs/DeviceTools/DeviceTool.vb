' Stand-in for the device-side remote-debugging tools (clientshutdown.exe, ConmanClient2.exe,
' CMAccept.exe), which can't be had here. The build lays copies of it under each of those names
' into target\<processor>\ beside RemoteDebug.exe; each prints the full path it was started as and exits.
Module DeviceTool
    Sub Main()
        Console.WriteLine(Reflection.Assembly.GetEntryAssembly().Location)
    End Sub
End Module
