' Stand-in for the Windows Service Control Manager, which this machine lacks (Mono's
' System.ServiceProcess.ServiceController throws NotImplementedException off Windows).
' Only the members that Drivers Info calls. Its devices are the lines of a text file,
' "service name;display name;type;status;can stop;can pause and continue", named by the
' environment variable DRIVERSINFO_DEVICES, else devices.txt beside the program.
Namespace Global.System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        Running = 4
        Paused = 7
    End Enum

    Public Enum ServiceType
        KernelDriver = 1
        FileSystemDriver = 2
    End Enum

    Public Class ServiceController
        Public ReadOnly Property ServiceName As String
        Public ReadOnly Property DisplayName As String
        Public ReadOnly Property ServiceType As ServiceType
        Public ReadOnly Property Status As ServiceControllerStatus
        Public ReadOnly Property CanStop As Boolean
        Public ReadOnly Property CanPauseAndContinue As Boolean

        Public Sub New()
        End Sub

        Private Sub New(ByVal fields As String())
            _ServiceName = fields(0)
            _DisplayName = fields(1)
            _ServiceType = [Enum].Parse(GetType(ServiceType), fields(2))
            _Status = [Enum].Parse(GetType(ServiceControllerStatus), fields(3))
            _CanStop = Boolean.Parse(fields(4))
            _CanPauseAndContinue = Boolean.Parse(fields(5))
        End Sub

        Private Shared Function DevicesFile() As String
            Dim path As String = Environment.GetEnvironmentVariable("DRIVERSINFO_DEVICES")
            If String.IsNullOrEmpty(path) Then path = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "devices.txt")
            Return path
        End Function

        Public Shared Function GetDevices() As ServiceController()
            Dim lines As String() = IO.File.ReadAllLines(DevicesFile())
            Dim devices(lines.Length - 1) As ServiceController
            For i As Integer = 0 To lines.Length - 1
                devices(i) = New ServiceController(lines(i).Split(";"c))
            Next
            Return devices
        End Function

        ' Writes the new status into this device's line, as the manager would once the control is done.
        Private Sub Control(ByVal accepted As Boolean, ByVal newStatus As ServiceControllerStatus)
            If Not accepted Then Throw New InvalidOperationException("The device " + ServiceName + " does not accept this control.")
            Dim path As String = DevicesFile()
            Dim lines As String() = IO.File.ReadAllLines(path)
            For i As Integer = 0 To lines.Length - 1
                Dim fields As String() = lines(i).Split(";"c)
                If fields(0) = ServiceName Then
                    fields(3) = newStatus.ToString()
                    lines(i) = String.Join(";", fields)
                End If
            Next
            IO.File.WriteAllLines(path, lines)
        End Sub

        Public Sub Start()
            Control(Status = ServiceControllerStatus.Stopped, ServiceControllerStatus.Running)
        End Sub

        Public Sub [Stop]()
            Control(CanStop AndAlso Status <> ServiceControllerStatus.Stopped, ServiceControllerStatus.Stopped)
        End Sub

        Public Sub Pause()
            Control(CanPauseAndContinue AndAlso Status = ServiceControllerStatus.Running, ServiceControllerStatus.Paused)
        End Sub

        Public Sub [Continue]()
            Control(CanPauseAndContinue AndAlso Status = ServiceControllerStatus.Paused, ServiceControllerStatus.Running)
        End Sub
    End Class
End Namespace
