''' <summary>
''' Reads the ControlNetPoint location of a SubD vertex as a Point3d.
''' </summary>
Friend NotInheritable Class ControlNetPointReader
    Friend Shared Function Invoke(v As Rhino.Geometry.SubDVertex) As Rhino.Geometry.Point3d
        Return v.ControlNetPoint
    End Function
End Class
