''' <summary>
''' GetValue returns the Insert's IncludeFirstMarker flag as a Boolean.
''' </summary>
Friend NotInheritable Class FirstMarkerFlag
    Friend Shared Function GetValue(o As Insert) As Boolean
        Return o.IncludeFirstMarker
    End Function
End Class
