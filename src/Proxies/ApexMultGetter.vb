''' <summary>
''' Invoke returns the Insert's ApexMult as a Double, with no computation.
''' </summary>
Friend NotInheritable Class ApexMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.ApexMult
    End Function
End Class
