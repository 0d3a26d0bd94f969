Friend NotInheritable Class BottomPlateWriter
    ''' <summary>
    ''' Stores a Brep in SoleBottom; BottomPlateReader.GetBottomPlate returns it.
    ''' </summary>
    Friend Shared Sub SetBottomPlate(b As Bottom, value As Rhino.Geometry.Brep)
        b.SoleBottom = value
    End Sub
End Class
