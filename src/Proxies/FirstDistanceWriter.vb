Friend NotInheritable Class FirstDistanceWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.NutCavityWidth = value
    End Sub
End Class
