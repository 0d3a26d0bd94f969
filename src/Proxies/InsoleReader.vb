''' <summary>
''' Returns the Brep held in a Last's BLI property.
''' </summary>
Friend NotInheritable Class InsoleReader
    Friend Shared Function GetInsole(o As Last) As Rhino.Geometry.Brep
        Return o.BLI
    End Function
End Class
