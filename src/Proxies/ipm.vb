''' <summary>
''' Writes the supplied Double into the Last's ArchLengthMult property as given.
''' </summary>
Friend NotInheritable Class ipm
    Friend Shared Sub amay(o As Last, value As Double)
        o.ArchLengthMult = value
    End Sub
End Class
