''' <summary>
''' SetBody assigns the Brep to BLJoinedWithBottom, not to the BL member read elsewhere.
''' </summary>
Friend NotInheritable Class LastBodyWriter
    Friend Shared Sub SetBody(l As Last, value As Rhino.Geometry.Brep)
        l.BLJoinedWithBottom = value
    End Sub
End Class
