''' <summary>
''' Returns the Insert's SandalThickness number without changing it.
''' </summary>
Friend NotInheritable Class ModelThicknessReader
    Friend Shared Function GetThickness(o As Insert) As Double
        Return o.SandalThickness
    End Function
End Class
