Friend NotInheritable Class MeasureSource1
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SandalToeThickness
    End Function
End Class
Friend NotInheritable Class MeasureSource2
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SandalThickness
    End Function
End Class
