''' <summary>
''' Reverses the SubD's orientation in place and reports whether that succeeded.
''' </summary>
Friend NotInheritable Class SubDFlipper
    Friend Shared Function Flip(subd As Rhino.Geometry.SubD) As Boolean
        Return subd.Flip()
    End Function
End Class
