''' <summary>
''' Assigns the given Brep to the insert's SweepForSplittingLast property.
''' </summary>
Friend NotInheritable Class InsertGuideWriter
    Friend Shared Sub Invoke(o As Insert, value As Rhino.Geometry.Brep)
        o.SweepForSplittingLast = value
    End Sub
End Class
