''' <summary>
''' Calls CalculateLinearMeasurementsFromDivisions on the Insert, passing the Last that was given as
''' units.
''' </summary>
Friend NotInheritable Class ParameterSynchronizer
    Friend Shared Sub Sync(o As Insert, units As Last)
        o.CalculateLinearMeasurementsFromDivisions(units)
    End Sub
End Class
