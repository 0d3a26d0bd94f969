''' <summary>
''' Returns the Last's BLSNoTopNoAnkle Brep field without changing it.
''' </summary>
Friend NotInheritable Class ModelHolder
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLSNoTopNoAnkle
    End Function
End Class
