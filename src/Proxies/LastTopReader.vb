''' <summary>
''' Returns the last's BLIASubD as a SubD.
''' </summary>
Friend NotInheritable Class LastTopReader
    Friend Shared Function GetTop(o As Last) As Rhino.Geometry.SubD
        Return o.BLIASubD
    End Function
End Class
