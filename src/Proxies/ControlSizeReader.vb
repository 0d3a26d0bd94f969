''' <summary>
''' Reads only the Width of a control, in pixels; Height is ignored.
''' </summary>
Friend NotInheritable Class ControlSizeReader
    Friend Shared Function Read(c As Control) As Integer
        Return c.Width
    End Function
End Class
