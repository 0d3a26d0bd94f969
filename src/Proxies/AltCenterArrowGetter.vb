''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1Depth member.
''' </summary>
Friend NotInheritable Class AltCenterArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1Depth
    End Function
End Class
