''' <summary>
''' Returns the Brep that the given Last's BLTrimmedByOrthotic property gives.
''' </summary>
Friend NotInheritable Class zt
    Friend Shared Function uwd(o As Last) As Rhino.Geometry.Brep
        Return o.BLTrimmedByOrthotic
    End Function
End Class
