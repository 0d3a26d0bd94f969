''' <summary>
''' Check and Read both return the Last's IncludeShapeFactorAnkleSection flag, so they always agree.
''' </summary>
Friend NotInheritable Class FlagCheckerC
    Friend Shared Function Check(ByVal l As Last) As Boolean
        Return l.IncludeShapeFactorAnkleSection
    End Function
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.IncludeShapeFactorAnkleSection
    End Function
End Class
