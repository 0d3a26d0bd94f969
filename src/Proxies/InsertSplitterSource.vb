''' <summary>
''' Returns the Brep held in an Insert's InsertTopSplitter property.
''' </summary>
Friend NotInheritable Class InsertSplitterSource
    Friend Shared Function GetBrep(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertTopSplitter
    End Function
End Class
