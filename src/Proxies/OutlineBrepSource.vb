''' <summary>
''' Returns the Brep stored in a Last's BLB.
''' </summary>
Friend NotInheritable Class OutlineBrepSource
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLB
    End Function
End Class
