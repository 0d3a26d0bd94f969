''' <summary>
''' Returns the linear dimension held in DA1CSlHeight; AltUpperArrowSetter writes the same member.
''' </summary>
Friend NotInheritable Class AltUpperArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSlHeight
    End Function
End Class
