''' <summary>
''' Returns the Last's CAlaxyCPp number as a Double.
''' </summary>
Friend NotInheritable Class RightTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CAlaxyCPp
    End Function
End Class
