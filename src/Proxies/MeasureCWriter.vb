''' <summary>
''' Assigns the value to the Last's InsertDepthAtToe, which MeasureCReader reads.
''' </summary>
Friend NotInheritable Class MeasureCWriter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepthAtToe = value
    End Sub
End Class
