' Stand-in for System.ServiceProcess, whose ServiceController throws NotImplementedException under
' Mono. The installed services are the files of the folder that the SERVICE_STATES environment
' variable names: one file a service, named as the service, holding its status (Stopped, Running,
' Paused ...); the start command installs "BRIRAVAN Data Service" there, stopped. No service
' program runs: Start, Stop and Continue write the status that the service then reaches.
Imports System.IO

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    Public Class ServiceController
        Private ReadOnly name As String
        Private ReadOnly stateFile As String

        Public Sub New(ByVal name As String)
            Me.name = name
            stateFile = Path.Combine(If(Environment.GetEnvironmentVariable("SERVICE_STATES"), ""), name)
        End Sub

        ''' <summary>Throws InvalidOperationException, as on Windows, when the service is not installed.</summary>
        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                If Not File.Exists(stateFile) Then
                    Throw New InvalidOperationException("Service " & name & " was not found on computer '.'.")
                End If
                Return CType([Enum].Parse(GetType(ServiceControllerStatus), File.ReadAllText(stateFile).Trim()), ServiceControllerStatus)
            End Get
        End Property

        Public Sub Start()
            Move(Status = ServiceControllerStatus.Stopped, ServiceControllerStatus.Running, "start")
        End Sub

        Public Sub [Stop]()
            Move(Status <> ServiceControllerStatus.Stopped, ServiceControllerStatus.Stopped, "stop")
        End Sub

        Public Sub [Continue]()
            Move(Status = ServiceControllerStatus.Paused, ServiceControllerStatus.Running, "continue")
        End Sub

        ''' <summary>Waits with no time limit, as the Windows call without a timeout does.</summary>
        Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus)
            Do Until Status = desiredStatus
                Threading.Thread.Sleep(250)
            Loop
        End Sub

        Private Sub Move(ByVal allowed As Boolean, ByVal reached As ServiceControllerStatus, ByVal verb As String)
            If Not allowed Then
                Throw New InvalidOperationException("Cannot " & verb & " service " & name & " on computer '.'.")
            End If
            File.WriteAllText(stateFile, reached.ToString())
        End Sub
    End Class

End Namespace
