''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSmHeight member.
''' </summary>
Friend NotInheritable Class AltLowerArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSmHeight
    End Function
End Class
