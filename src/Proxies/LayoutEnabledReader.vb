''' <summary>
''' Returns the Last's OrientFor3DPrinting flag, unchanged.
''' </summary>
Friend NotInheritable Class LayoutEnabledReader
    Friend Shared Function Read(o As Last) As Boolean
        Return o.OrientFor3DPrinting
    End Function
End Class
