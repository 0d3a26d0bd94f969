Friend NotInheritable Class IsSurfaceRepresentable
    ' The last's manual-selection choice, which Establish asks for by a toggle: picks on a mesh when set.
    Friend Shared Function why(o As Last) As Boolean
        Return o.ManualEstablishSelection
    End Function
End Class
