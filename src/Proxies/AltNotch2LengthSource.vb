''' <summary>
''' GetValue returns the Double held in the Insert's A1CSmCPTangent member.
''' </summary>
Friend NotInheritable Class AltNotch2LengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmCPTangent
    End Function
End Class
