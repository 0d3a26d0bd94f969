''' <summary>
''' Returns the last's CHMxyCPp, unlike the Mult properties its A to G siblings read.
''' </summary>
Friend NotInheritable Class UpperLengthSourceH
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CHMxyCPp
    End Function
End Class
