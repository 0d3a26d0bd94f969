''' <summary>
''' Returns the SupportSideWallAnteriorOffsetExtended Brep of the given Bottom.
''' </summary>
Friend NotInheritable Class InnerBodyReader
    Friend Shared Function GetInnerBody(b As Bottom) As Rhino.Geometry.Brep
        Return b.SupportSideWallAnteriorOffsetExtended
    End Function
End Class
