''' <summary>
''' Write and SetValue both assign BGCdlsCPi, so either name updates the same value.
''' </summary>
Friend NotInheritable Class DimensionCountWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.BGCdlsCPi = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BGCdlsCPi = value
    End Sub
End Class
