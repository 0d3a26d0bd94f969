''' <summary>
''' Returns the last's AQmMult value unchanged, in the same way as its A to H siblings.
''' </summary>
Friend NotInheritable Class UpperLengthSourceG
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AQmMult
    End Function
End Class
