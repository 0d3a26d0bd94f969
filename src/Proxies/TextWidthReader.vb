''' <summary>
''' Reads CLTCmaCPa from a Last. GetValue, Read and amlo are interchangeable and return that same
''' property.
''' </summary>
Friend NotInheritable Class TextWidthReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTCmaCPa
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTCmaCPa
    End Function
    Friend Shared Function amlo(o As Last) As Double
        Return o.CLTCmaCPa
    End Function
End Class
