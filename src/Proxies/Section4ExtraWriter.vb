''' <summary>
''' Sets the AllowanceBallGirthFeatherEdge of a Last to the given Double.
''' </summary>
Friend NotInheritable Class Section4ExtraWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirthFeatherEdge = value
    End Sub
End Class
