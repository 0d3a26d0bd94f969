''' <summary>
''' Returns the InsertBodyModifiers brep list held by an Insert, for callers to read.
''' </summary>
Friend NotInheritable Class BrepListReader
    Friend Shared Function GetBreps(o As Insert) As System.Collections.Generic.List(Of Rhino.Geometry.Brep)
        Return o.InsertBodyModifiers
    End Function
End Class
