''' <summary>
''' Invoke and Set both assign the given Brep to an Insert's InsertTop and do nothing else.
''' </summary>
Friend NotInheritable Class ObjectAttacher
    Friend Shared Sub Invoke(o As Insert, value As Rhino.Geometry.Brep)
        o.InsertTop = value
    End Sub
    Friend Shared Sub [Set](o As Insert, value As Rhino.Geometry.Brep)
        o.InsertTop = value
    End Sub
End Class
