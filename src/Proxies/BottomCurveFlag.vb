''' <summary>
''' Reports the BottomCurveEnabled flag of an Insert, apart from the curve that BottomCurveSource
''' returns.
''' </summary>
Friend NotInheritable Class BottomCurveFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.BottomCurveEnabled
    End Function
End Class
