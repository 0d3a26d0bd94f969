''' <summary>
''' Returns the Last's CASTClpCPp number without changing it.
''' </summary>
Friend NotInheritable Class ModeGetter
    Friend Shared Function Invoke(o As Last) As Double
        Return o.CASTClpCPp
    End Function
End Class
