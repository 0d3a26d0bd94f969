''' <summary>
''' GetValue returns the Double held in the Insert's A1CSmHeight member.
''' </summary>
Friend NotInheritable Class AltLowerLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmHeight
    End Function
End Class
