''' <summary>
''' Reverses the brep's orientation in place with Brep.Flip. Nothing is returned.
''' </summary>
Friend NotInheritable Class BrepFlipper
    Friend Shared Sub Flip(brep As Rhino.Geometry.Brep)
        brep.Flip()
    End Sub
End Class
