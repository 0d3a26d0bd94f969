''' <summary>
''' Stores the value in the Last's InsertDepthAtHeel, which MeasureBReader reads.
''' </summary>
Friend NotInheritable Class MeasureBWriter
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InsertDepthAtHeel = value
    End Sub
End Class
