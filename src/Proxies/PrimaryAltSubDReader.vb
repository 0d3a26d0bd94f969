''' <summary>
''' Reads BLTrimmedByOrthoticSubD, the property PrimaryAltSubDWriter assigns.
''' </summary>
Friend NotInheritable Class PrimaryAltSubDReader
    Friend Shared Function Invoke(o As Last) As Rhino.Geometry.SubD
        Return o.BLTrimmedByOrthoticSubD
    End Function
End Class
