''' <summary>
''' Sets the AllowanceBallGirthSock of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section4StartWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirthSock = value
    End Sub
End Class
