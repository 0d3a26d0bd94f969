''' <summary>
''' Returns AImMult; AngleTargetB writes the same member.
''' </summary>
Friend NotInheritable Class AngleSourceB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AImMult
    End Function
End Class
