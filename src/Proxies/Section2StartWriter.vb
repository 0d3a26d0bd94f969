''' <summary>
''' Sets the AllowanceBallWidthSock of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section2StartWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallWidthSock = value
    End Sub
End Class
