''' <summary>
''' Reads the given Bottom's HeelBottomLength as a Double.
''' </summary>
Friend NotInheritable Class pje
    Friend Shared Function aznz(b As Bottom) As Double
        Return b.HeelBottomLength
    End Function
End Class
