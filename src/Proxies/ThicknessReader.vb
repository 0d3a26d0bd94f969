Friend NotInheritable Class ThicknessReader
    Friend Shared Function GetThickness(l As Last) As Double
        Return l.TotalMaterialThicknessUnderBall
    End Function
End Class
