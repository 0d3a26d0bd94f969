''' <summary>
''' Returns the Last's CASTCmpCPa number through Invoke.
''' </summary>
Friend NotInheritable Class ScaleGetter
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CASTCmpCPa
    End Function
End Class
