Friend NotInheritable Class aat
    ''' <summary>
    ''' Returns the CLbm NurbsCurve held by the given Last object.
    ''' </summary>
    Friend Shared Function uyd(last As Last) As Rhino.Geometry.NurbsCurve
        Return last.CLbm
    End Function
End Class

