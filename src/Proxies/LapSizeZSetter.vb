''' <summary>
''' Unlike the X and Y setters, Invoke writes LapSizeZ on a Last, not on an Insert.
''' </summary>
Friend NotInheritable Class LapSizeZSetter
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.LapSizeZ = value
    End Sub
End Class
