''' <summary>
''' Assigns a Double to an Insert's SubDEdgeLength.
''' </summary>
Friend NotInheritable Class InsertValueSetter
    Friend Shared Sub Apply(ByVal s As Insert, ByVal value As Double)
        s.SubDEdgeLength = value
    End Sub
End Class
