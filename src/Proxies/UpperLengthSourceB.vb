''' <summary>
''' Returns the last's AMmMult value unchanged, in the same way as its A to H siblings.
''' </summary>
Friend NotInheritable Class UpperLengthSourceB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMmMult
    End Function
End Class
