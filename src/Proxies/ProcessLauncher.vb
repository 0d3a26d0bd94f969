''' <summary>
''' Starts the process described by info and returns it; Process.Start can return Nothing when no
''' new process is started, such as when an existing one is reused.
''' </summary>
Friend NotInheritable Class ProcessLauncher
    Friend Shared Function Start(ByVal info As ProcessStartInfo) As Process
        Return Process.Start(info)
    End Function
End Class
