' Launches helper programs stored under a target folder next to the running assembly, picking the
' subfolder from the device's processor. Load sets the path and processor fields first, then runs
' the start sequence. Every button handler goes through RunApp, which builds its path from those
' two fields, so they must be set before any launch. Status text builds up in lblStatus as each
' program runs.
Imports OpenNETCF.WindowsCE
Imports System.IO
Imports System.Reflection
Imports System.Reflection.Assembly
Imports System.Threading

Public Class Form1

    Private m_sAppPath As String = ""
    Private m_sProcType As String = ""
    Private Enum CONMAN
        SHUTDOWN_1
        CLIENT_2
        ACCEPT_3
    End Enum

    ''' <summary>
    ''' Maps the architecture and processor-type codes to a subfolder name. For example,
    ''' architecture 5 with type 1824 gives "armv4", while any unmatched architecture falls back to
    ''' "armv4i".
    ''' </summary>
    Private Function GetProcessorType() As String
        Dim iSysInfo As SystemInfo = DeviceManagement.SystemInformation

        Select Case iSysInfo.ProcessorArchitecture
            Case 5
                Select Case iSysInfo.ProcessorType
                    Case 1824
                        Return "armv4"
                    Case Else
                        Return "armv4i"
                End Select
            Case 0, 3
                Return "x86"
            Case 4
                Return "sh4"
            Case Else
                Return "armv4i"
        End Select
    End Function
    ''' <summary>
    ''' Any value other than ACCEPT_3 or CLIENT_2, including SHUTDOWN_1, yields the shutdown
    ''' program.
    ''' </summary>
    Private Function ConManName(ByVal iapp As CONMAN) As String
        Select Case iapp
            Case CONMAN.ACCEPT_3
                Return "CMAccept.exe"
            Case CONMAN.CLIENT_2
                Return "ConmanClient2.exe"
            Case Else
                Return "clientshutdown.exe"
        End Select
    End Function
    Private Sub RunApp(ByVal iApp As CONMAN)

        Dim ProgramName As String = ConManName(iApp)

        Me.lblStatus.Text += "Running " & ProgramName & " "
        Me.lblStatus.Update()
        Dim myProcess As System.Diagnostics.Process

        ' m_sAppPath already ends in a backslash, so this gives, for example,
        ' <appdir>\target\x86\CMAccept.exe.
        Dim myProgram As String = m_sAppPath & "target\" & m_sProcType & "\" & ProgramName
        myProcess = System.Diagnostics.Process.Start(myProgram, "")
        ' Waits at most half a second. The program may still be running when Close releases only
        ' this handle.
        myProcess.WaitForExit(500)
        myProcess.Close()
        Me.lblStatus.Text += "Done" & vbCrLf
        Me.lblStatus.Update()

    End Sub
    Public Function GetAppPath() As String

        ' The trailing backslash lets RunApp append "target\" directly.
        Return Path.GetDirectoryName(GetExecutingAssembly().Location) & "\"

    End Function

    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click
        'start remote debugger
        Me.lblStatus.Text = ""
        ' The order is shutdown, then client, then accept, with pauses between the launches.
        RunApp(CONMAN.SHUTDOWN_1)
        System.Threading.Thread.Sleep(200)
        RunApp(CONMAN.CLIENT_2)
        System.Threading.Thread.Sleep(500)
        RunApp(CONMAN.ACCEPT_3)
        Me.lblStatus.Text += "Started"
    End Sub

    Private Sub btnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStop.Click
        'Stop remote debugger
        Me.lblStatus.Text = ""
        RunApp(CONMAN.SHUTDOWN_1)

        Me.lblStatus.Text += "Stopped"
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        m_sAppPath = GetAppPath()
        m_sProcType = GetProcessorType()

        ' Passing Nothing is harmless because the handler never reads sender or e.
        btnStart_Click(Nothing, Nothing)
        Me.lblStatus.Text += " (Exit if you want)"
    End Sub

    Private Sub btnShutdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShutdown.Click
        RunApp(CONMAN.SHUTDOWN_1)
    End Sub

    Private Sub btnClient2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClient2.Click
        RunApp(CONMAN.CLIENT_2)
    End Sub

    Private Sub btnAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccept.Click
        RunApp(CONMAN.ACCEPT_3)
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Application.Exit()
    End Sub
End Class
