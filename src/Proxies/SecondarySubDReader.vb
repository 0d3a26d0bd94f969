''' <summary>
''' Returns a Last's BLIASubD; Invoke and GetSubD both read that one property.
''' </summary>
Friend NotInheritable Class SecondarySubDReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
    Friend Shared Function GetSubD(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
