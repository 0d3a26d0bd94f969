''' <summary>
''' Assigns the Last's BLIA Brep, which ModelBrepReaderB reads back.
''' </summary>
Friend NotInheritable Class ModelSetterB
    Friend Shared Sub SetModel(o As Last, value As Rhino.Geometry.Brep)
        o.BLIA = value
    End Sub
End Class
