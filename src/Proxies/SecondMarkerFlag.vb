''' <summary>
''' Reports whether the IncludeSecondMarker flag of an Insert is set.
''' </summary>
Friend NotInheritable Class SecondMarkerFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.IncludeSecondMarker
    End Function
End Class
