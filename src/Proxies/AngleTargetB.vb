''' <summary>
''' Sets AImMult, which AngleSourceB reads; any Double is accepted.
''' </summary>
Friend NotInheritable Class AngleTargetB
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AImMult = value
    End Sub
End Class
