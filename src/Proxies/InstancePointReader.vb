''' <summary>
''' Returns the Mc point of the given Last as a Rhino Point3d.
''' </summary>
Friend NotInheritable Class InstancePointReader
    Friend Shared Function Read(l As Last) As Rhino.Geometry.Point3d
        Return l.Mc
    End Function
End Class
