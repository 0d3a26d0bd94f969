''' <summary>
''' GetValue returns the LinearDimension held in the Insert's DA1CSCenterOffset member.
''' </summary>
Friend NotInheritable Class AltDepthArrowGetter
    Friend Shared Function GetValue(o As Insert) As Rhino.Geometry.LinearDimension
        Return o.DA1CSCenterOffset
    End Function
End Class
