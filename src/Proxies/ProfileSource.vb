''' <summary>
''' Holds two readers. ProfileSource2 returns a Bottom's Profile curve. ProfileSource returns an
''' Insert's HProfileCSHeight through five identical methods, so GetOffset, GetDirection and Offset
''' all give that same height value, whatever their names.
''' </summary>
Friend NotInheritable Class ProfileSource2
    Friend Shared Function GetProfileCurve(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.Profile
    End Function
End Class
Friend NotInheritable Class ProfileSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
    Friend Shared Function GetOffset(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
    Friend Shared Function GetDirection(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
    Friend Shared Function Offset(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
    Friend Shared Function affw(o As Insert) As Double
        Return o.HProfileCSHeight
    End Function
End Class
