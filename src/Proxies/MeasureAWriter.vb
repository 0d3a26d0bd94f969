''' <summary>
''' Writes the value to the Last's InsertDepth, which MeasureAReader reads.
''' </summary>
Friend NotInheritable Class MeasureAWriter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepth = value
    End Sub
End Class
