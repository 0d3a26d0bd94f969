''' <summary>
''' Assigns the supplied Double to the Last's OTc property, replacing its value.
''' </summary>
Friend NotInheritable Class iqx
    Friend Shared Sub amdu(o As Last, value As Double)
        o.OTc = value
    End Sub
End Class
