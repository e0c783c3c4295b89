' Stand-in for System.ServiceProcess: Mono's ServiceController throws NotImplementedException on Linux.
' A service's state is a file named after the service under ~/.config/services, holding its status
' number; the service program stand-in (stubs/native/service.c) installs it and `sc start` starts it.
' Start waits up to two seconds for a service that isn't there yet: the launcher starts its
' installer with Shell, which doesn't wait, and starts the service right after.
Imports System.IO
Imports System.Threading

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
        Implements IDisposable

        Private ReadOnly name As String

        Public Sub New(ByVal name As String)
            Me.name = name
        End Sub

        Public Shared Function StatePath(ByVal name As String) As String
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "services", name.ToLowerInvariant())
        End Function

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                If Not File.Exists(StatePath(name)) Then
                    Throw New InvalidOperationException("Service " & name & " was not found on computer '.'.")
                End If
                Return CType(CInt(File.ReadAllText(StatePath(name)).Trim()), ServiceControllerStatus)
            End Get
        End Property

        Public Sub Start()
            Dim deadline As DateTime = DateTime.UtcNow.AddSeconds(2)
            While Not File.Exists(StatePath(name)) AndAlso DateTime.UtcNow < deadline
                Thread.Sleep(50)
            End While
            If Status <> ServiceControllerStatus.Running Then
                File.WriteAllText(StatePath(name), CInt(ServiceControllerStatus.Running).ToString())
            End If
        End Sub

        Public Sub WaitForStatus(ByVal desiredStatus As ServiceControllerStatus, ByVal timeout As TimeSpan)
            Dim deadline As DateTime = DateTime.UtcNow + timeout
            While Status <> desiredStatus
                If DateTime.UtcNow >= deadline Then Throw New TimeoutException("Time out has expired and the operation has not been completed.")
                Thread.Sleep(100)
            End While
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
