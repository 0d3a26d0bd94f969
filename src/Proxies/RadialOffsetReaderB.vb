''' <summary>
''' Returns InstepGirthHeight, which is separate from InstepGirth, the property ResultWriter115
''' writes.
''' </summary>
Friend NotInheritable Class RadialOffsetReaderB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirthHeight
    End Function
End Class
