''' <summary>
''' Assigns a brep to the last's BL, which UpperShapeReader reads back.
''' </summary>
Friend NotInheritable Class UpperShapeWriter
    Friend Shared Sub [Set](l As Last, value As Rhino.Geometry.Brep)
        l.BL = value
    End Sub
End Class
