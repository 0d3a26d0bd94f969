''' <summary>
''' GetValue returns the Double held in the Insert's A1CSmCPNormal member.
''' </summary>
Friend NotInheritable Class AltNotch1LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmCPNormal
    End Function
End Class
