''' <summary>
''' Builds a translation by dx, dy and dz; for example, (2, 0, 0) moves geometry two units along X.
''' </summary>
Friend NotInheritable Class TranslationFactory
    Friend Shared Function Create(dx As Double, dy As Double, dz As Double) As Rhino.Geometry.Transform
        Return Rhino.Geometry.Transform.Translation(dx, dy, dz)
    End Function
End Class
