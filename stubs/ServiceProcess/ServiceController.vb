' Stand-in for System.ServiceProcess, whose ServiceController throws NotImplementedException under
' Mono. The installed services are the files of the folder that the SERVICE_STATES environment
' variable names: one file a service, named as the service, holding its status (Stopped, Running,
' Paused ...); the start command installs "BRIRAVAN Data Service" there, stopped. No service
' program runs: Start, Stop and Continue write the status that the service then reaches. A second
' line names where a start ends instead of Running: Stopped for a service that fails in startup.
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
        Inherits ComponentModel.Component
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
                Return Parse(File.ReadAllLines(stateFile)(0))
            End Get
        End Property

        Public Sub Start()
            Dim allowed As Boolean = Status = ServiceControllerStatus.Stopped
            Dim lines As String() = File.ReadAllLines(stateFile)
            Move(allowed, If(lines.Length > 1, Parse(lines(1)), ServiceControllerStatus.Running), "start")
        End Sub

        Public Sub [Stop]()
            Move(Status <> ServiceControllerStatus.Stopped, ServiceControllerStatus.Stopped, "stop")
        End Sub

        Public Sub [Continue]()
            Move(Status = ServiceControllerStatus.Paused, ServiceControllerStatus.Running, "continue")
        End Sub

        ''' <summary>Throws TimeoutException when the status is not reached within the timeout.</summary>
        Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus, ByVal timeout As TimeSpan)
            Dim watch As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            Do Until Status = desiredStatus
                If watch.Elapsed > timeout Then
                    Throw New TimeoutException("Service " & name & " did not reach " & desiredStatus.ToString() & " within " & timeout.ToString() & ".")
                End If
                Threading.Thread.Sleep(250)
            Loop
        End Sub

        Private Sub Move(ByVal allowed As Boolean, ByVal reached As ServiceControllerStatus, ByVal verb As String)
            If Not allowed Then
                Throw New InvalidOperationException("Cannot " & verb & " service " & name & " on computer '.'.")
            End If
            File.WriteAllText(stateFile, String.Join(vbLf, {reached.ToString()}.Concat(File.ReadAllLines(stateFile).Skip(1))))
        End Sub

        Private Shared Function Parse(ByVal status As String) As ServiceControllerStatus
            Return CType([Enum].Parse(GetType(ServiceControllerStatus), status.Trim()), ServiceControllerStatus)
        End Function
    End Class

End Namespace
