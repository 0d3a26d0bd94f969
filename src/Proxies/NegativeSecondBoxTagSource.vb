''' <summary>
''' Returns the Last's MedialArchLength number without changing it.
''' </summary>
Friend NotInheritable Class NegativeSecondBoxTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MedialArchLength
    End Function
End Class
