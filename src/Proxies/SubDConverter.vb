''' <summary>
''' Converts a SubD to a Brep through two identical methods, or offsets it through the
''' three-argument Convert overload.
''' </summary>
Friend NotInheritable Class SubDConverter
    Friend Shared Function Convert(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subD.ToBrep()
    End Function
    Friend Shared Function ToBrep(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subD.ToBrep()
    End Function
    ''' <summary>
    ''' This overload ignores Brep conversion and returns the SubD offset by distance, solid when
    ''' solidify is True.
    ''' </summary>
    Friend Shared Function Convert(subD As Rhino.Geometry.SubD, distance As Double, solidify As Boolean) As Rhino.Geometry.SubD
        Return subD.Offset(distance, solidify)
    End Function
End Class
