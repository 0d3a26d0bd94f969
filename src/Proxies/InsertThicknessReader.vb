''' <summary>
''' Returns PerimeterThickness, the value InsertSetter12 writes.
''' </summary>
Friend NotInheritable Class InsertThicknessReader
    Friend Shared Function GetThickness(o As Insert) As Double
        Return o.PerimeterThickness
    End Function
End Class
