''' <summary>
''' Returns whatever the Last's Clone method produces, typed as Last.
''' </summary>
Friend NotInheritable Class MeasurementCopier
    Friend Shared Function Copy(o As Last) As Last
        Return o.Clone()
    End Function
End Class
