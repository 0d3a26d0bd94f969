''' <summary>
''' Sets M2MCagePointsZ in DocumentSettings, paired with SmallToeHeightReader for reads.
''' </summary>
Friend NotInheritable Class SmallToeHeightWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.M2MCagePointsZ = value
    End Sub
End Class
