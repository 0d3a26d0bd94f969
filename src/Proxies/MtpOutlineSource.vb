''' <summary>
''' Returns the Last's BLBPatched Brep field without changing it.
''' </summary>
Friend NotInheritable Class MtpOutlineSource
    Friend Shared Function GetBrep(o As Last) As Rhino.Geometry.Brep
        Return o.BLBPatched
    End Function
End Class
