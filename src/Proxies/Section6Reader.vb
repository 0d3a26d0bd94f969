Friend NotInheritable Class Section6Reader
    ''' <summary>
    ''' Returns the Bottom's CSBBall NurbsCurve, the property Section6Writer assigns.
    ''' </summary>
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBBall
    End Function
End Class
