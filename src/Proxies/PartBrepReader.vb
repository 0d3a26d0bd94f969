''' <summary>
''' Converts the SubD to a Brep through RhinoCommon's SubD.ToBrep and returns that Brep.
''' </summary>
Friend NotInheritable Class PartBrepReader
    Friend Shared Function GetBrep(part As Rhino.Geometry.SubD) As Rhino.Geometry.Brep
        Return part.ToBrep()
    End Function
End Class
