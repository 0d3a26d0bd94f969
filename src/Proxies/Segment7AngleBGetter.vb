''' <summary>
''' Reads Segment7AngleB, which Segment7AngleBReader also returns.
''' </summary>
Friend NotInheritable Class Segment7AngleBGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Segment7AngleB
    End Function
End Class
