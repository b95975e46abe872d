Imports RemoteDebug
Imports Xunit

''' <summary>
''' Checks the status label text that Form1's buttons build up, and which tool folder RemoteDebug
''' picks for a given device. Most tests show the form in this process, click buttons by control
''' name and read lblStatus. The exit test runs the form on its own thread under Application.Run, so
''' the test can see that the loop returns. The folder test starts RemoteDebug.exe as a child
''' process with the CE_PROCESSOR_* variables set and reads the first three lines it prints, each
''' being the full path a tool was started as.
''' </summary>
Public Class Form1Tests

    Private Const StartSequence As String = "Running clientshutdown.exe Done" & vbCrLf &
        "Running ConmanClient2.exe Done" & vbCrLf & "Running CMAccept.exe Done" & vbCrLf & "Started"

    Private Shared Function Status(ByVal form As Form1) As String
        Return form.Controls("lblStatus").Text
    End Function

    Private Shared Sub Click(ByVal form As Form1, ByVal button As String)
        CType(form.Controls(button), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub OpeningTheWindowRunsTheStartSequence()
        Using form As New Form1()
            form.Show()
            ' The " (Exit if you want)" suffix is expected only after opening; the Start test
            ' expects the label to hold the bare sequence.
            Assert.Equal(StartSequence & " (Exit if you want)", Status(form))
        End Using
    End Sub

    <Fact>
    Public Sub StartRunsTheStartSequenceAgain()
        Using form As New Form1()
            form.Show()
            Click(form, "btnStart")
            Assert.Equal(StartSequence, Status(form))
        End Using
    End Sub

    <Fact>
    Public Sub StopRunsClientShutdown()
        Using form As New Form1()
            form.Show()
            Click(form, "btnStop")
            Assert.Equal("Running clientshutdown.exe Done" & vbCrLf & "Stopped", Status(form))
        End Using
    End Sub

    <Fact>
    Public Sub EachToolButtonRunsItsToolAlone()
        Using form As New Form1()
            form.Show()
            ' Taking the label after opening shows that the tool buttons append to the text rather
            ' than replace it.
            Dim before As String = Status(form)
            Click(form, "btnShutdown")
            Click(form, "btnClient2")
            Click(form, "btnAccept")
            Assert.Equal(before & "Running clientshutdown.exe Done" & vbCrLf & "Running ConmanClient2.exe Done" & vbCrLf &
                         "Running CMAccept.exe Done" & vbCrLf, Status(form))
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndEndsTheProgram()
        Dim form As Form1 = Nothing
        ' A separate thread gets its own message loop, and as a background thread it cannot keep
        ' the test process alive if the form hangs.
        Dim program As New Threading.Thread(Sub()
                                                form = New Form1()
                                                ' Clicking on Shown ensures Exit is pressed while
                                                ' Application.Run is already running the form.
                                                AddHandler form.Shown, Sub() Click(form, "btnExit")
                                                Application.Run(form)
                                            End Sub) With {.IsBackground = True}
        program.Start()
        Assert.True(program.Join(30000), "Application.Run did not return")
        Assert.True(form.IsDisposed)
    End Sub

    ' Starts RemoteDebug.exe as a device with the given architecture and processor type, and
    ' returns the paths that the first three tools it started printed.
    Private Shared Function ToolsRunBy(ByVal architecture As String, ByVal processorType As String) As String()
        Dim info As New ProcessStartInfo(GetType(Form1).Assembly.Location) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        ' SystemInfo reads these variables in place of this machine's values.
        info.EnvironmentVariables("CE_PROCESSOR_ARCHITECTURE") = architecture
        info.EnvironmentVariables("CE_PROCESSOR_TYPE") = processorType
        Using program As Process = Process.Start(info),
              guard As New Threading.Timer(Sub(state) program.Kill(), Nothing, 30000, Threading.Timeout.Infinite)
            Dim lines = {program.StandardOutput.ReadLine(), program.StandardOutput.ReadLine(), program.StandardOutput.ReadLine()}
            guard.Dispose()
            If Not program.HasExited Then program.Kill()
            Return lines
        End Using
    End Function

    <Fact>
    Public Sub ProcessorFolderFollowsTheDevice()
        Dim appPath As String = IO.Path.GetDirectoryName(GetType(Form1).Assembly.Location) & "\target\"
        ' Architecture 5 gives armv4 with type 1824 and armv4i with type 2577; 0 gives x86 and 4
        ' gives sh4; 9, which is not one of the Windows CE numbers listed in SystemInfo, is
        ' expected to give armv4i.
        For Each device In {({"5", "1824"}, "armv4"), ({"5", "2577"}, "armv4i"), ({"0", "0"}, "x86"),
                            ({"4", "0"}, "sh4"), ({"9", "0"}, "armv4i")}
            Dim folder As String = appPath & device.Item2 & "\"
            Assert.Equal({folder & "clientshutdown.exe", folder & "ConmanClient2.exe", folder & "CMAccept.exe"},
                         ToolsRunBy(device.Item1(0), device.Item1(1)))
        Next
    End Sub

End Class
