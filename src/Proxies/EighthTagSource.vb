''' <summary>
''' Returns CAlpxyCPa of a Last; GetValue and GetTag give the same number.
''' </summary>
Friend NotInheritable Class EighthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlpxyCPa
    End Function
    Friend Shared Function GetTag(o As Last) As Double
        Return o.CAlpxyCPa
    End Function
End Class
