''' <summary>
''' Two setters write a Double straight into a Last with no checks: MeasuredValueSetter1 sets
''' CLTCmaCPa, and MeasuredValueSetter2 sets CLTClpCPp.
''' </summary>
Friend NotInheritable Class MeasuredValueSetter1
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CLTCmaCPa = value
    End Sub
End Class

Friend NotInheritable Class MeasuredValueSetter2
    Friend Shared Sub Invoke(o As Last, value As Double)
        o.CLTClpCPp = value
    End Sub
End Class
