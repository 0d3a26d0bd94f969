''' <summary>
''' Reads the Double CTmxyCPa from a Last, unchanged.
''' </summary>
Friend NotInheritable Class TenthTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.CTmxyCPa
    End Function
End Class
