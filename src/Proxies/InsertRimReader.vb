''' <summary>
''' Returns an Insert's FrontEdgeThickness.
''' </summary>
Friend NotInheritable Class InsertRimReader
    Friend Shared Function GetRim(o As Insert) As Double
        Return o.FrontEdgeThickness
    End Function
End Class
