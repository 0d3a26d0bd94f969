''' <summary>
''' Returns an Insert's SandalThickness.
''' </summary>
Friend NotInheritable Class InsertThicknessAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SandalThickness
    End Function
End Class
