''' <summary>
''' Each of the four functions, wms included, returns the Last's HeelAxisAngle unchanged, so any of
''' them gives the same result; no conversion happens.
''' </summary>
Friend NotInheritable Class AngleConverter
    Friend Shared Function GetAngle(l As Last) As Double
        Return l.HeelAxisAngle
    End Function
    Friend Shared Function wms(l As Last) As Double
        Return l.HeelAxisAngle
    End Function
    Friend Shared Function GetValue(l As Last) As Double
        Return l.HeelAxisAngle
    End Function
    Friend Shared Function Convert(l As Last) As Double
        Return l.HeelAxisAngle
    End Function
End Class
