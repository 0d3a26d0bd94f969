''' <summary>
''' Returns a Last's AllowanceBallGirthSpace value as a Double, unchanged.
''' </summary>
Friend NotInheritable Class FirstDistanceReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AllowanceBallGirthSpace
    End Function
End Class
