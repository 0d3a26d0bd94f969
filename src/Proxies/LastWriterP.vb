''' <summary>
''' Sets AllowanceInstepGirthSock, which is also the target of LastValueWriter16.
''' </summary>
Friend NotInheritable Class LastWriterP
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirthSock = value
    End Sub
End Class
