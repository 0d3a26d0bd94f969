''' <summary>
''' Every member, ucv included, returns the single BLBPatched Brep of a Last. ToBreps and Convert
''' therefore yield one Brep, not an array. The same object comes back from every name.
''' </summary>
Friend NotInheritable Class BrepArrayConverter
    Friend Shared Function Convert(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
    Friend Shared Function GetInsoleBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
    Friend Shared Function GetLastBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
    Friend Shared Function ToBreps(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
    Friend Shared Function ucv(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
End Class
