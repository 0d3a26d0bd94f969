''' <summary>
''' Returns the SubDVertexTag the vertex carries in its Tag property.
''' </summary>
Friend NotInheritable Class VertexTagReader
    Friend Shared Function Invoke(v As Rhino.Geometry.SubDVertex) As Rhino.Geometry.SubDVertexTag
        Return v.Tag
    End Function
End Class
