''' <summary>
''' Returns the Last's BLIA Brep; its id lives in BLIAID.
''' </summary>
Friend NotInheritable Class ModelBrepReaderB
    Friend Shared Function GetModel(o As Last) As Rhino.Geometry.Brep
        Return o.BLIA
    End Function
End Class
