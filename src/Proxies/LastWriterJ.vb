''' <summary>
''' Sets AllowanceBallWidthSock, which is also the target of LastValueWriter08.
''' </summary>
Friend NotInheritable Class LastWriterJ
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallWidthSock = value
    End Sub
End Class
