''' <summary>
''' Returns the Brep held in a Last's BLB field, read directly.
''' </summary>
Friend NotInheritable Class SoleBrepReader
    Friend Shared Function GetSole(o As Last) As Rhino.Geometry.Brep
        Return o.BLB
    End Function
End Class
