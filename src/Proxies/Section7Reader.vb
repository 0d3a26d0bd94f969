Friend NotInheritable Class Section7Reader
    ''' <summary>
    ''' Returns the Bottom's CSBToe NurbsCurve, the property Section7Writer assigns.
    ''' </summary>
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBToe
    End Function
End Class
