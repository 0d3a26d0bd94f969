''' <summary>
''' Sets M2MCagePointsY in DocumentSettings, paired with SmallToeWidthReader for reads.
''' </summary>
Friend NotInheritable Class SmallToeWidthWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Integer)
        s.M2MCagePointsY = value
    End Sub
End Class
