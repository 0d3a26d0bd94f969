''' <summary>
''' Returns the Last's HlHfMult; AngleValueSetter writes that same member.
''' </summary>
Friend NotInheritable Class AngleValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HlHfMult
    End Function
End Class
