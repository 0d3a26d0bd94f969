''' <summary>
''' Sets the AllowanceHeelWidthSock of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section1StartWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceHeelWidthSock = value
    End Sub
End Class
