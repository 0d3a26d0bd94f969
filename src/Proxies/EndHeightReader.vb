''' <summary>
''' Returns an Insert's EndHeight value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class EndHeightReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.EndHeight
    End Function
End Class
