''' <summary>
''' Assigns HlHfMult, which AngleValueReader reads, with no range check.
''' </summary>
Friend NotInheritable Class AngleValueSetter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.HlHfMult = value
    End Sub
End Class
