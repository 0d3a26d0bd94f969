Friend NotInheritable Class SubDConverter
    Friend Shared Function Convert(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subD.ToBrep()
    End Function
    Friend Shared Function ToBrep(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subD.ToBrep()
    End Function
End Class
