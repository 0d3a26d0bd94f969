Friend NotInheritable Class ftc
    ''' <summary>
    ''' Returns Insert.MlCSlAngle, the value that fqn writes.
    ''' </summary>
    Friend Shared Function agik(o As Insert) As Double
        Return o.MlCSlAngle
    End Function
End Class
