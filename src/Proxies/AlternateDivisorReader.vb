''' <summary>
''' Returns the Last's ShortHeelGirth as a Double, with no computation.
''' </summary>
Friend NotInheritable Class AlternateDivisorReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ShortHeelGirth
    End Function
End Class
