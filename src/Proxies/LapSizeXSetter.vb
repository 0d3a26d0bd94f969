Friend NotInheritable Class LapSizeXSetter
    Friend Shared Sub Invoke(o As Insert, value As Double)
        o.LapSizeX = value
    End Sub
End Class
