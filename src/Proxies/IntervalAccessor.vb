Friend NotInheritable Class IntervalAccessor
    ''' <summary>
    ''' Returns one bound of a Rhino Interval through its indexer: index 0 gives T0 and 1 gives T1.
    ''' Item, GetBound and GetItem are identical.
    ''' </summary>
    Friend Shared Function Item(domain As Rhino.Geometry.Interval, index As Integer) As Double
        Return domain(index)
    End Function
    Friend Shared Function GetBound(ByVal domain As Rhino.Geometry.Interval, ByVal index As Integer) As Double
        Return domain(index)
    End Function
    Friend Shared Function GetItem(domain As Rhino.Geometry.Interval, index As Integer) As Double
        Return domain(index)
    End Function
End Class
