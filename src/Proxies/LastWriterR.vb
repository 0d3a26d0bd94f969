''' <summary>
''' Sets AllowanceLengthSock, which is also the target of LastValueWriter10.
''' </summary>
Friend NotInheritable Class LastWriterR
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceLengthSock = value
    End Sub
End Class
