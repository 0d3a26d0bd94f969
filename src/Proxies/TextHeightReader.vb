''' <summary>
''' Reads CLTCmpCPa from a Last. GetValue, Read and amlm are interchangeable and return that same
''' property.
''' </summary>
Friend NotInheritable Class TextHeightReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CLTCmpCPa
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.CLTCmpCPa
    End Function
    Friend Shared Function amlm(o As Last) As Double
        Return o.CLTCmpCPa
    End Function
End Class
