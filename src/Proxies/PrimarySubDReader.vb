''' <summary>
''' Returns the BLSubD value; Invoke and GetSubD are identical, and PrimarySubDWriter assigns that
''' property.
''' </summary>
Friend NotInheritable Class PrimarySubDReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
    Friend Shared Function GetSubD(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
