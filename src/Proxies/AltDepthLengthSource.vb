''' <summary>
''' GetValue returns the Double held in the Insert's A1CSCenterOffset member.
''' </summary>
Friend NotInheritable Class AltDepthLengthSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSCenterOffset
    End Function
End Class
