''' <summary>
''' Sets AllowanceBallGirthSock, which is also the target of LastValueWriter12.
''' </summary>
Friend NotInheritable Class LastWriterM
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthSock = value
    End Sub
End Class
