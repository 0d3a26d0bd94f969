Friend NotInheritable Class WidthReader
    Friend Shared Function [Get](o As Insert) As Double
        Return o.MetatarsalPadWidth
    End Function
End Class
