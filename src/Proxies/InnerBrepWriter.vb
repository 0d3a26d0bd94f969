''' <summary>
''' Assigns a Brep to the OffsetBLT property of the given Bottom.
''' </summary>
Friend NotInheritable Class InnerBrepWriter
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.Brep)
        b.OffsetBLT = value
    End Sub
End Class
