''' <summary>
''' Converts a SubD to a Brep through SubD.ToBrep. Invoke and ToBrep return identical results.
''' </summary>
Friend NotInheritable Class SubDBrepConverter
    Friend Shared Function Invoke(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subD.ToBrep()
    End Function
    Friend Shared Function ToBrep(subD As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return subD.ToBrep()
    End Function
End Class
