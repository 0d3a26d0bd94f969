''' <summary>
''' Create and usj each return a new, empty brep list, so every call gives its caller a separate
''' list to fill.
''' </summary>
Friend NotInheritable Class BrepListFactory
    Friend Shared Function Create() As System.Collections.Generic.List(Of Rhino.Geometry.Brep)
        Return New System.Collections.Generic.List(Of Rhino.Geometry.Brep)()
    End Function

    Friend Shared Function usj() As System.Collections.Generic.List(Of Rhino.Geometry.Brep)
        Return New System.Collections.Generic.List(Of Rhino.Geometry.Brep)()
    End Function
End Class
