''' <summary>
''' Calls CalculateLinearMeasurementsFromDivisions on the insert with the given last, exactly as
''' InsertLinker.Link does.
''' </summary>
Friend NotInheritable Class InsertFitter
    Friend Shared Sub Fit(o As Insert, last As Last)
        o.CalculateLinearMeasurementsFromDivisions(last)
    End Sub
End Class
