''' <summary>
''' Invoke and Set both replace the BodyMain Brep of a Bottom; Set is bracketed because it is a
''' keyword.
''' </summary>
Friend NotInheritable Class BottomBrepWriter
    Friend Shared Sub Invoke(o As Bottom, value As Rhino.Geometry.Brep)
        o.BodyMain = value
    End Sub
    Friend Shared Sub [Set](o As Bottom, value As Rhino.Geometry.Brep)
        o.BodyMain = value
    End Sub
End Class
