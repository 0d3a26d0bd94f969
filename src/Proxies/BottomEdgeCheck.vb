''' <summary>
''' Returns the RetainFeatherEdge flag of a Bottom as a Boolean.
''' </summary>
Friend NotInheritable Class BottomEdgeCheck
    Friend Shared Function Invoke(o As Bottom) As Boolean
        Return o.RetainFeatherEdge
    End Function
End Class
