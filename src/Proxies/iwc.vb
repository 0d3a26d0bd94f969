''' <summary>
''' Returns the Last's ArchLength Double; ipm writes the related ArchLengthMult.
''' </summary>
Friend NotInheritable Class iwc
    Friend Shared Function amoe(o As Last) As Double
        Return o.ArchLength
    End Function
End Class
