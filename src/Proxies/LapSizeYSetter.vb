''' <summary>
''' Invoke overwrites an Insert's SecondaryFactor with the given Double, unvalidated.
''' </summary>
Friend NotInheritable Class LapSizeYSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.SecondaryFactor = value
    End Sub
End Class
