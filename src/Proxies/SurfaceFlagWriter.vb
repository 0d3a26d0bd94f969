''' <summary>
''' Writes the value into the Last's ManualEstablishSelection flag.
''' </summary>
Friend NotInheritable Class SurfaceFlagWriter
    Friend Shared Sub SetValue(o As Last, value As Boolean)
        o.ManualEstablishSelection = value
    End Sub
End Class
