''' <summary>
''' Returns the Last's BLSubD SubD straight from the instance passed in.
''' </summary>
Friend NotInheritable Class gw
    Friend Shared Function tky(o As Last) As Rhino.Geometry.SubD
        Return o.BLSubD
    End Function
End Class
