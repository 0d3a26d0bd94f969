''' <summary>
''' Converts the SubD shape to a Brep through SubD.ToBrep.
''' </summary>
Friend NotInheritable Class SubDShapeConverter
    Friend Shared Function Convert(ByVal shape As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return shape.ToBrep()
    End Function
End Class
