''' <summary>
''' Returns the Bottom's OffsetBLB Brep; OffsetBrepWriter assigns the same member.
''' </summary>
Friend NotInheritable Class OffsetBrepReader
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.Brep
        Return b.OffsetBLB
    End Function
End Class
