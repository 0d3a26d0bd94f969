''' <summary>
''' Returns the A1CSlAngle Double of the given Insert.
''' </summary>
Friend NotInheritable Class Section3BlendB
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlAngle
    End Function
End Class
