''' <summary>
''' Returns the last's CHMxyCPa, the same value that TwelfthTagSource returns.
''' </summary>
Friend NotInheritable Class UpperLabelValueSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CHMxyCPa
    End Function
End Class
