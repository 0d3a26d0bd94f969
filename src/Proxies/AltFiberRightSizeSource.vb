''' <summary>
''' GetValue returns the Double held in the Insert's A1CSlAngle member.
''' </summary>
Friend NotInheritable Class AltFiberRightSizeSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSlAngle
    End Function
End Class
