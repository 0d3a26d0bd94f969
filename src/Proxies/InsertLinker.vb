''' <summary>
''' Calls CalculateLinearMeasurementsFromDivisions with the given last, the same call that
''' InsertFitter.Fit makes.
''' </summary>
Friend NotInheritable Class InsertLinker
    Friend Shared Sub Link(o As Insert, last As Last)
        o.CalculateLinearMeasurementsFromDivisions(last)
    End Sub
End Class
