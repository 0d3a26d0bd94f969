''' <summary>
''' Returns the last's BL brep, which UpperShapeWriter assigns.
''' </summary>
Friend NotInheritable Class UpperShapeReader
    Friend Shared Function [Get](l As Last) As Rhino.Geometry.Brep
        Return l.BL
    End Function
End Class
