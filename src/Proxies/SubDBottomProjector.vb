''' <summary>
''' Returns an offset SubD at the given distance; solidify joins the original and offset surfaces.
''' </summary>
Friend NotInheritable Class SubDBottomProjector
    Friend Shared Function Invoke(subD As Rhino.Geometry.SubD, distance As Double, solidify As Boolean) As Rhino.Geometry.SubD
        Return subD.Offset(distance, solidify)
    End Function
End Class
