''' <summary>
''' Assigns the given Boolean to the insert's AdjustThreeQuarterShellEdgeToLastBottom property.
''' </summary>
Friend NotInheritable Class InsertFlag2Setter
    Friend Shared Sub Apply(ByVal s As Insert, ByVal value As Boolean)
        s.AdjustThreeQuarterShellEdgeToLastBottom = value
    End Sub
End Class
