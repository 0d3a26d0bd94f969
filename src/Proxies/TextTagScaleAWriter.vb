''' <summary>
''' Writes WaistGirthAlt, not the WaistGirth that ThirdValueReader reads.
''' </summary>
Friend NotInheritable Class TextTagScaleAWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.WaistGirthAlt = value
    End Sub
End Class
