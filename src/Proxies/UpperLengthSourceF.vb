''' <summary>
''' Returns the last's AQlMult value unchanged, in the same way as its A to H siblings.
''' </summary>
Friend NotInheritable Class UpperLengthSourceF
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AQlMult
    End Function
End Class
