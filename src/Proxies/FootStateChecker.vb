''' <summary>
''' IsEmpty returns the Last's ManualFootPositioning flag unchanged.
''' </summary>
Friend NotInheritable Class FootStateChecker
    Friend Shared Function IsEmpty(o As Last) As Boolean
        Return o.ManualFootPositioning
    End Function
End Class
