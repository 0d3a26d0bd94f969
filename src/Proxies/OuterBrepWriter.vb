''' <summary>
''' Assigns a Brep to the Bottom's OffsetBAT, replacing the earlier one.
''' </summary>
Friend NotInheritable Class OuterBrepWriter
    Friend Shared Sub [Set](b As Bottom, value As Rhino.Geometry.Brep)
        b.OffsetBAT = value
    End Sub
End Class
