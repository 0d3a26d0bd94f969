''' <summary>
''' Assigns the given Brep to the Bottom's OffsetBLB; OffsetBrepReader reads it back.
''' </summary>
Friend NotInheritable Class OffsetBrepWriter
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.Brep)
        b.OffsetBLB = value
    End Sub
End Class
