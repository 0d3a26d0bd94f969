''' <summary>
''' Sets the AllowanceLengthSock of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section3StartWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceLengthSock = value
    End Sub
End Class
