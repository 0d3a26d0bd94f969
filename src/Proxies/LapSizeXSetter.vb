''' <summary>
''' Invoke overwrites an Insert's CustomFactor with the given Double, without range checks.
''' </summary>
Friend NotInheritable Class LapSizeXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.CustomFactor = value
    End Sub
End Class
