' Stand-in for the Windows CE device that the OpenNETCF Smart Device Framework reads: it has only
' the members RemoteDebug calls. Each value comes from an environment variable (CE_PROCESSOR_ARCHITECTURE,
' CE_PROCESSOR_TYPE), and where that is unset, from this machine.
Imports System.Runtime.InteropServices

Namespace Global.OpenNETCF.WindowsCE

    Public Class SystemInfo
        ' Windows CE's numbers: 0 Intel, 3 PPC, 4 SHx, 5 ARM.
        Public ReadOnly Property ProcessorArchitecture As Integer =
            FromEnvironment("CE_PROCESSOR_ARCHITECTURE", MachineArchitecture())
        ' For instance 1824 for an ARM720, 2577 for a StrongARM.
        Public ReadOnly Property ProcessorType As Integer = FromEnvironment("CE_PROCESSOR_TYPE", 0)

        Private Shared Function FromEnvironment(ByVal name As String, ByVal machineValue As Integer) As Integer
            Dim value As String = Environment.GetEnvironmentVariable(name)
            If String.IsNullOrEmpty(value) Then Return machineValue
            Return Integer.Parse(value)
        End Function

        Private Shared Function MachineArchitecture() As Integer
            Select Case RuntimeInformation.ProcessArchitecture
                Case Architecture.X86
                    Return 0
                Case Architecture.Arm
                    Return 5
                Case Architecture.Arm64
                    Return 12
                Case Else
                    Return 9
            End Select
        End Function
    End Class

    Public Class DeviceManagement
        Public Shared ReadOnly Property SystemInformation As SystemInfo
            Get
                Return New SystemInfo()
            End Get
        End Property
    End Class

End Namespace
