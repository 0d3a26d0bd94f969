Friend NotInheritable Class BoxBrepConverter
    ''' <summary>
    ''' Converts an oriented Box to a Brep through its own ToBrep method rather than
    ''' Brep.CreateFromBox.
    ''' </summary>
    Friend Shared Function ToBrep(box As Rhino.Geometry.Box) As Rhino.Geometry.Brep
        Return box.ToBrep()
    End Function
End Class
