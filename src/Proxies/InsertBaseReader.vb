''' <summary>
''' Returns the insert's InsertBlock Brep, the same property that InsertBaseCheck.HasBase tests
''' against Nothing.
''' </summary>
Friend NotInheritable Class InsertBaseReader
    Friend Shared Function GetBase(o As Insert) As Rhino.Geometry.Brep
        Return o.InsertBlock
    End Function
End Class
