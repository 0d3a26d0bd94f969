Friend NotInheritable Class LabelValueSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.GrooveDepth
    End Function
End Class
