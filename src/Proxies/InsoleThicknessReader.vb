''' <summary>
''' Returns the Thickness property of the given Insert.
''' </summary>
Friend NotInheritable Class InsoleThicknessReader
    Friend Shared Function GetThickness(o As Insert) As Double
        Return o.Thickness
    End Function
End Class
