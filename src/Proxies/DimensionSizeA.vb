''' <summary>
''' Reads the CLTWlCornerX value from a Last and returns it unchanged.
''' </summary>
Friend NotInheritable Class DimensionSizeA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWlCornerX
    End Function
End Class
