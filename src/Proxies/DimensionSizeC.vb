''' <summary>
''' Reads the CLTWlCornerY value from a Last and returns it unchanged.
''' </summary>
Friend NotInheritable Class DimensionSizeC
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTWlCornerY
    End Function
End Class
