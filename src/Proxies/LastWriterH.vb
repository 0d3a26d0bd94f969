''' <summary>
''' Sets AllowanceHeelWidthSock, which is also the target of LastValueWriter06.
''' </summary>
Friend NotInheritable Class LastWriterH
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceHeelWidthSock = value
    End Sub
End Class
