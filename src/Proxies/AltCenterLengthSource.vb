''' <summary>
''' GetValue returns the Double held in the Insert's A1Depth member.
''' </summary>
Friend NotInheritable Class AltCenterLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1Depth
    End Function
End Class
