Friend NotInheritable Class LayoutOffsetSource
    Friend Shared Function GetOffset(o As Last) As Double
        Return o.LayoutOffset
    End Function
End Class
