''' <summary>
''' Assigns the Last's BL Brep, which ModelBrepReaderA reads back.
''' </summary>
Friend NotInheritable Class ModelSetterA
    Friend Shared Sub SetModel(o As Last, value As Rhino.Geometry.Brep)
        o.BL = value
    End Sub
End Class
