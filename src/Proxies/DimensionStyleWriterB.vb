''' <summary>
''' Stores the given Double into IlIcMult on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionStyleWriterB
    Friend Shared Sub Write(o As Last, value As Double)
        o.IlIcMult = value
    End Sub
End Class
