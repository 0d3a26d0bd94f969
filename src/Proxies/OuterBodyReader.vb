''' <summary>
''' Reads the Bottom's SupportSideWallExtendedFurtherAndOffset Brep for callers.
''' </summary>
Friend NotInheritable Class OuterBodyReader
    Friend Shared Function GetOuterBody(b As Bottom) As Rhino.Geometry.Brep
        Return b.SupportSideWallExtendedFurtherAndOffset
    End Function
End Class
