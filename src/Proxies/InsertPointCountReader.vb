''' <summary>
''' Returns an Insert's SphereSpacing as a Double.
''' </summary>
Friend NotInheritable Class InsertPointCountReader
    Friend Shared Function GetCount(o As Insert) As Double
        Return o.SphereSpacing
    End Function
End Class
