''' <summary>
''' Reads Segment8AngleB, which Segment8AngleBReader also returns.
''' </summary>
Friend NotInheritable Class Segment8AngleBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment8AngleB
    End Function
End Class
