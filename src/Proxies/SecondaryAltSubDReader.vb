''' <summary>
''' Returns a Last's BLIATrimmedByOrthoticSubD; SecondaryAltSubDWriter sets that property.
''' </summary>
Friend NotInheritable Class SecondaryAltSubDReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
