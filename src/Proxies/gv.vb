''' <summary>
''' Returns the Last's BLIATrimmedByOrthoticSubD SubD, with no copy or check.
''' </summary>
Friend NotInheritable Class gv
    Friend Shared Function tkw(o As Last) As Rhino.Geometry.SubD
        Return o.BLIATrimmedByOrthoticSubD
    End Function
End Class
