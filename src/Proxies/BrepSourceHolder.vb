''' <summary>
''' Returns a Last object's BLSNoTop brep. Nothing is computed here.
''' </summary>
Friend NotInheritable Class BrepSourceHolder
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLSNoTop
    End Function
End Class
