''' <summary>
''' Returns the BodyScrapCutter Brep held by the given Bottom object.
''' </summary>
Friend NotInheritable Class SplitterBodyReader
    Friend Shared Function GetSplitter(b As Bottom) As Rhino.Geometry.Brep
        Return b.BodyScrapCutter
    End Function
End Class
