Friend NotInheritable Class IntegerGetter
    ''' <summary>
    ''' Runs the prompt of the given GetInteger and returns Rhino's GetResult status.
    ''' </summary>
    Friend Shared Function GetInteger(g As Rhino.Input.Custom.GetInteger) As Rhino.Input.GetResult
        Return g.Get()
    End Function
End Class
