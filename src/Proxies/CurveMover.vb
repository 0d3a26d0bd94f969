''' <summary>
''' Sets the IncludeChopToe flag of a last, the flag that CurveMeasurer reads. All three methods do
''' the same assignment.
''' </summary>
Friend NotInheritable Class CurveMover
    Friend Shared Sub whm(l As Last, value As Boolean)
        l.IncludeChopToe = value
    End Sub
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Boolean)
        l.IncludeChopToe = value
    End Sub
    Friend Shared Sub Write(l As Last, value As Boolean)
        l.IncludeChopToe = value
    End Sub
End Class
