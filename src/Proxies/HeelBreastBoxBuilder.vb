''' <summary>
''' Returns the Last's BAW Brep as it is stored, without building any geometry here.
''' </summary>
Friend NotInheritable Class HeelBreastBoxBuilder
    Friend Shared Function CreateBox(l As Last) As Rhino.Geometry.Brep
        Return l.BAW
    End Function
End Class
