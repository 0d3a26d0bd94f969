''' <summary>
''' Returns the LongHeelGirthAlt measurement of a Last as a Double, without changing it.
''' </summary>
Friend NotInheritable Class BaseFactorReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LongHeelGirthAlt
    End Function
End Class
