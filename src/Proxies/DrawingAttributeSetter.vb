''' <summary>
''' Replace an annotation's Text with the given string; SetText and Apply make the same assignment
''' on any AnnotationBase.
''' </summary>
Friend NotInheritable Class DrawingAttributeSetter
    Friend Shared Sub SetText(ByVal annotation As Rhino.Geometry.AnnotationBase, ByVal text As String)
        annotation.Text = text
    End Sub
    Friend Shared Sub Apply(ByVal annotation As Rhino.Geometry.AnnotationBase, ByVal text As String)
        annotation.Text = text
    End Sub
End Class
