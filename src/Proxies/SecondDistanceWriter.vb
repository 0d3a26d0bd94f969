''' <summary>
''' Writes a Double to DocumentSettings.OffsetForPullingToLast or to a Last's AllowanceInstepGirth.
''' </summary>
Friend NotInheritable Class SecondDistanceWriter
    Friend Shared Sub Invoke(s As DocumentSettings, value As Double)
        s.OffsetForPullingToLast = value
    End Sub
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirth = value
    End Sub
    ''' <summary>
    ''' Makes the same assignment as Write, so either method sets AllowanceInstepGirth.
    ''' </summary>
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceInstepGirth = value
    End Sub
End Class
