''' <summary>
''' Assigns the given Double to an Insert's SlopeMult, paired with SlopeMultGetter.
''' </summary>
Friend NotInheritable Class SlopeMultSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.SlopeMult = value
    End Sub
End Class
