''' <summary>
''' Moves the brep in place by dx, dy and dz and returns Translate's success flag.
''' </summary>
Friend NotInheritable Class BrepTranslator
    Friend Shared Function Translate(brep As Rhino.Geometry.Brep, dx As Double, dy As Double, dz As Double) As Boolean
        Return brep.Translate(dx, dy, dz)
    End Function
End Class
