Imports ELVONIA.Common.Services
''' <summary>
''' This class doesn't make much, at the moment..., but it's a start.
''' </summary>
Class MainClass
    Dim ThisProcess As Process

#Region "PUBLIC methods"
    Public Function IsAlreadyRunning() As Boolean
        ThisProcess = Process.GetCurrentProcess()
        Dim Processes As Process() = _
            Process.GetProcessesByName(ThisProcess.ProcessName)

        ' The list includes this process itself, so more than one entry means another process
        ' shares its name.
        If Processes.Length > 1 Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

End Class
