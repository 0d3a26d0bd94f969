''' <summary>
''' Both members return LastTopSwingAngle, which is a Double even though one member is named
''' GetVector.
''' </summary>
Friend NotInheritable Class VectorSource
    Friend Shared Function GetVector(o As Last) As Double
        Return o.LastTopSwingAngle
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LastTopSwingAngle
    End Function
End Class
