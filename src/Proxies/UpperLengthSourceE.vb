''' <summary>
''' Returns the last's ATlMult value unchanged, in the same way as its A to H siblings.
''' </summary>
Friend NotInheritable Class UpperLengthSourceE
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ATlMult
    End Function
End Class
