Friend NotInheritable Class aau
    ''' <summary>
    ''' Returns the CLbl NurbsCurve held by the given Last object.
    ''' </summary>
    Friend Shared Function uyf(last As Last) As Rhino.Geometry.NurbsCurve
        Return last.CLbl
    End Function
End Class

