Friend NotInheritable Class ftb
    ''' <summary>
    ''' Returns Insert.MlCSmAngle, the value that fqm writes.
    ''' </summary>
    Friend Shared Function agii(o As Insert) As Double
        Return o.MlCSmAngle
    End Function
End Class
