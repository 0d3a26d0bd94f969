''' <summary>
''' Reads the OrientFor3DPrinting flag of the given Last object.
''' </summary>
Friend NotInheritable Class PreviewFlag
    Friend Shared Function wmm(o As Last) As Boolean
        Return o.OrientFor3DPrinting
    End Function
End Class
