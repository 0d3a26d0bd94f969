''' <summary>
''' Assigns a SubD to the BLIATrimmedByOrthoticSubD property of a Last.
''' </summary>
Friend NotInheritable Class SecondaryAltSubDWriter
    Friend Shared Sub Invoke(o As Last, value As Rhino.Geometry.SubD)
        o.BLIATrimmedByOrthoticSubD = value
    End Sub
End Class
