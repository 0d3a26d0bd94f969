''' <summary>
''' GetValue returns the Double held in the Insert's A1CSlCPInner member.
''' </summary>
Friend NotInheritable Class AltLipFront2LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlCPInner
    End Function
End Class
