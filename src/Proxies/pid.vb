''' <summary>
''' Stores the given value into the Bottom's SupportToeLateralAngle property.
''' </summary>
Friend NotInheritable Class pid
    Friend Shared Sub azlx(b As Bottom, value As Double)
        b.SupportToeLateralAngle = value
    End Sub
End Class
