''' <summary>
''' Stores the value in the Insert's LeftFormFactor, which LeftFormFactorReader reads.
''' </summary>
Friend NotInheritable Class LeftFormFactorWriter
    Friend Shared Sub Write(o As Insert, value As Double)
        o.LeftFormFactor = value
    End Sub
End Class
