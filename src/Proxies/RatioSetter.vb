''' <summary>
''' Writes CLTClpCPa, which is not the CASTClpCPa property that ResultWriter013 sets.
''' </summary>
Friend NotInheritable Class RatioSetter
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CLTClpCPa = value
    End Sub
End Class
