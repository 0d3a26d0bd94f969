Friend NotInheritable Class ThicknessReader
    Friend Shared Function GetThickness(l As Last) As Double
        Return l.TotalMaterialThicknessUnderBall
    End Function
    ' As the shoe body design (Bottom.DesignBodyForShoes.vb) calls it:
    Friend Shared Function Read(b As Bottom) As Double
        Return b.SupportPlateThickness
    End Function
End Class
