Friend NotInheritable Class ftg
    ''' <summary>
    ''' Returns Insert.MmCSmAngle, the value that fqw writes.
    ''' </summary>
    Friend Shared Function agis(o As Insert) As Double
        Return o.MmCSmAngle
    End Function
End Class
