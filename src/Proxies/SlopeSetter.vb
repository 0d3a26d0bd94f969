''' <summary>
''' Assigns the given Double to an Insert's Slope, paired with SlopeGetter.
''' </summary>
Friend NotInheritable Class SlopeSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.Slope = value
    End Sub
End Class
