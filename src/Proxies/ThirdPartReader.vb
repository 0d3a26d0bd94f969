''' <summary>
''' Returns the BLIASubD SubD from a Last, as stored.
''' </summary>
Friend NotInheritable Class ThirdPartReader
    Friend Shared Function GetPart(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
