Friend NotInheritable Class IsSurfaceRepresentable
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.ManualEstablishSelection
    End Function
    Friend Shared Function Evaluate(ByVal l As Last) As Boolean
        Return l.ManualEstablishSelection
    End Function
    ' The last's manual-selection choice, which Establish asks for by a toggle: picks on a mesh when set.
    Friend Shared Function why(o As Last) As Boolean
        Return o.ManualEstablishSelection
    End Function
    Friend Shared Function Check(o As Last) As Boolean
        Return o.ManualEstablishSelection
    End Function
End Class
