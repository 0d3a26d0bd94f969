''' <summary>
''' Returns the Insert's LeftFormFactor, the property that LeftFormFactorWriter sets.
''' </summary>
Friend NotInheritable Class LeftFormFactorReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.LeftFormFactor
    End Function
End Class
