''' <summary>
''' Stores a Brep into BLTrimmedByOrthoticSubDBrep on the given Last object.
''' </summary>
Friend NotInheritable Class PrimaryAltBrepWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.Brep)
        o.BLTrimmedByOrthoticSubDBrep = value
    End Sub
End Class
