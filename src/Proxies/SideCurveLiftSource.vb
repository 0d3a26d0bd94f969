''' <summary>
''' Reads the Insert's SideCurveLift Double without conversion.
''' </summary>
Friend NotInheritable Class SideCurveLiftSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SideCurveLift
    End Function
End Class
