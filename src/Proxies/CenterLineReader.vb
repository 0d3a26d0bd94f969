''' <summary>
''' Returns the CLbcxz curve of the given Last, typed as a NurbsCurve.
''' </summary>
Friend NotInheritable Class CenterLineReader
    Friend Shared Function GetCenterLine(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CLbcxz
    End Function
End Class
