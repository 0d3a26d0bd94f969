''' <summary>
''' GetValue returns the Double held in the Insert's A1CSlCPOuter member.
''' </summary>
Friend NotInheritable Class AltLipEnd2LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlCPOuter
    End Function
End Class
