''' <summary>
''' Returns the Insert's RightFormFactor number; RightFormFactorWriter sets it.
''' </summary>
Friend NotInheritable Class RightFormFactorReader
    Friend Shared Function Read(o As Insert) As Double
        Return o.RightFormFactor
    End Function
End Class
