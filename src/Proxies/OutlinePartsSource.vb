''' <summary>
''' Returns InsertBodyModifiers, the Insert's list of Breps.
''' </summary>
Friend NotInheritable Class OutlinePartsSource
    Friend Shared Function [Get](o As Insert) As List(Of Rhino.Geometry.Brep)
        Return o.InsertBodyModifiers
    End Function
End Class
