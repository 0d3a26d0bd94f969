''' <summary>
''' Writes the given Double into an Insert's ApexMult property, replacing the value it held before.
''' </summary>
Friend NotInheritable Class ApexMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.ApexMult = value
    End Sub
End Class
