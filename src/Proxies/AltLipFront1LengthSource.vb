''' <summary>
''' GetValue returns the Double held in the Insert's A1CSmCPInner member.
''' </summary>
Friend NotInheritable Class AltLipFront1LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmCPInner
    End Function
End Class
