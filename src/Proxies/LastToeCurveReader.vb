''' <summary>
''' Returns CTsxz, the same curve LastToeReader.GetToe returns.
''' </summary>
Friend NotInheritable Class LastToeCurveReader
    Friend Shared Function GetCurve(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CTsxz
    End Function
End Class
