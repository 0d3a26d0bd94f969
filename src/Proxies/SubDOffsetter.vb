''' <summary>
''' Returns a new SubD offset by distance, solid when solidify is True.
''' </summary>
Friend NotInheritable Class SubDOffsetter
    Friend Shared Function Offset(subd As Rhino.Geometry.SubD, distance As Double, solidify As Boolean) As Rhino.Geometry.SubD
        Return subd.Offset(distance, solidify)
    End Function
End Class
