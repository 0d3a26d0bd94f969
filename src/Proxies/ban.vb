Friend NotInheritable Class ban
    ''' <summary>
    ''' Returns the CLbcxz NurbsCurve stored on the given Last object.
    ''' </summary>
    Friend Shared Function wxm(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLbcxz
    End Function
End Class
