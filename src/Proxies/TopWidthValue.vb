''' <summary>
''' Returns the insert's A2Depth number unchanged, as a Double.
''' </summary>
Friend NotInheritable Class TopWidthValue
    Friend Shared Function Read(o As Insert) As Double
        Return o.A2Depth
    End Function
End Class
