''' <summary>
''' Stores the supplied linear dimension in the Last's DCAmaxyCPp property unchanged.
''' </summary>
Friend NotInheritable Class kki
    Friend Shared Sub apqq(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCAmaxyCPp = value
    End Sub
End Class
