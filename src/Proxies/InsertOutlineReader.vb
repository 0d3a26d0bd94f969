''' <summary>
''' Returns the NurbsCurve held in an Insert's SandalBottomEdge property.
''' </summary>
Friend NotInheritable Class InsertOutlineReader
    Friend Shared Function GetOutline(o As Insert) As Rhino.Geometry.NurbsCurve
        Return o.SandalBottomEdge
    End Function
End Class
