''' <summary>
''' Overwrites the Insert's RightFormFactor, which RightFormFactorReader reads.
''' </summary>
Friend NotInheritable Class RightFormFactorWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.RightFormFactor = value
    End Sub
End Class
