''' <summary>
''' GetBody returns the BL Brep; GetRealBody returns FunctionalLength, a Double, not a Brep.
''' </summary>
Friend NotInheritable Class LastBodyReader
    Friend Shared Function GetBody(o As Last) As Rhino.Geometry.Brep
        Return o.BL
    End Function
    Friend Shared Function GetRealBody(o As Last) As Double
        Return o.FunctionalLength
    End Function
End Class
