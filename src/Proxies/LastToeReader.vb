''' <summary>
''' GetToe returns CTsxz, identical to LastToeCurveReader.GetCurve.
''' </summary>
Friend NotInheritable Class LastToeReader
    Friend Shared Function GetToe(o As Last) As Rhino.Geometry.NurbsCurve
        Return o.CTsxz
    End Function
End Class
