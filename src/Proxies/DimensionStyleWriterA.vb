''' <summary>
''' Stores the given Double into W2GCdmsCPs on a Last, passing it through as given.
''' </summary>
Friend NotInheritable Class DimensionStyleWriterA
    Friend Shared Sub Write(o As Last, value As Double)
        o.W2GCdmsCPs = value
    End Sub
End Class
