''' <summary>
''' GetValue returns the Double held in the Insert's A1CSmCPOuter member.
''' </summary>
Friend NotInheritable Class AltLipEnd1LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmCPOuter
    End Function
End Class
