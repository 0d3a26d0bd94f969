''' <summary>
''' GetValue returns the Double held in the Insert's A1CSmAngle member.
''' </summary>
Friend NotInheritable Class AltFiberLeftSizeSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.A1CSmAngle
    End Function
End Class
