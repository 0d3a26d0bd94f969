''' <summary>
''' Runs the GetPoint prompt and returns its GetResult; PickedPointReader then reads the chosen
''' point.
''' </summary>
Friend NotInheritable Class PointGetter
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetPoint) As Rhino.Input.GetResult
        Return g.Get()
    End Function
End Class
