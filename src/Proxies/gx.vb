''' <summary>
''' Returns the Last's BLIASubD SubD directly, with no duplication step.
''' </summary>
Friend NotInheritable Class gx
    Friend Shared Function tla(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
