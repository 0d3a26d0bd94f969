Friend NotInheritable Class InsertRefresher
    Friend Shared Sub Refresh(o As Insert)
        o.CalculateLinearMeasurementsFromMults()
    End Sub
End Class
