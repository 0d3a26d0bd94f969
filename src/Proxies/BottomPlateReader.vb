Friend NotInheritable Class BottomPlateReader
    ''' <summary>
    ''' Returns SoleBottom, the Brep that BottomPlateWriter.SetBottomPlate stores.
    ''' </summary>
    Friend Shared Function GetBottomPlate(b As Bottom) As Rhino.Geometry.Brep
        Return b.SoleBottom
    End Function
End Class
