''' <summary>
''' Write and SetValue both assign the number to the last's BGCdmsCPi.
''' </summary>
Friend NotInheritable Class ValueCountWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.BGCdmsCPi = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BGCdmsCPi = value
    End Sub
End Class
