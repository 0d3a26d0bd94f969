''' <summary>
''' Returns the last's AMlMult value unchanged, in the same way as its A to H siblings.
''' </summary>
Friend NotInheritable Class UpperLengthSourceC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMlMult
    End Function
End Class
