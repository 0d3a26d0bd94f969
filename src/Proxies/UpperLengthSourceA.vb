''' <summary>
''' Returns the last's AIlMult value unchanged; the sibling readers B to H cover other values.
''' </summary>
Friend NotInheritable Class UpperLengthSourceA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AIlMult
    End Function
End Class
