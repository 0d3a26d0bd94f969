''' <summary>
''' Assigns a SubD to BLTrimmedByOrthoticSubD; PrimaryAltSubDReader reads it back.
''' </summary>
Friend NotInheritable Class PrimaryAltSubDWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.SubD)
        o.BLTrimmedByOrthoticSubD = value
    End Sub
End Class
