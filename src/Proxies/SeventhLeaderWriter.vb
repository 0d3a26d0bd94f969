''' <summary>
''' Sets DCTmaxyCPp from a LinearDimension; SeventhLeaderKeyResolver returns it as AnnotationBase.
''' </summary>
Friend NotInheritable Class SeventhLeaderWriter
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.LinearDimension)
        o.DCTmaxyCPp = value
    End Sub
End Class
