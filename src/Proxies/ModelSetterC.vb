''' <summary>
''' Assigns the Last's BLTrimmedByOrthotic Brep, which ModelBrepReaderC reads back.
''' </summary>
Friend NotInheritable Class ModelSetterC
    Friend Shared Sub SetModel(o As Last, value As Rhino.Geometry.Brep)
        o.BLTrimmedByOrthotic = value
    End Sub
End Class
