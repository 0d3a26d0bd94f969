''' <summary>
''' Assigns the Last's BLIATrimmedByOrthotic Brep, which ModelBrepReaderD reads back.
''' </summary>
Friend NotInheritable Class ModelSetterD
    Friend Shared Sub SetModel(o As Last, value As Rhino.Geometry.Brep)
        o.BLIATrimmedByOrthotic = value
    End Sub
End Class
