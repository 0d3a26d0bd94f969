''' <summary>
''' Returns the Last's DMmMmc, typed as the base AnnotationBase.
''' </summary>
Friend NotInheritable Class kja
    Friend Shared Function apoa(o As Last) As Rhino.Geometry.AnnotationBase
        Return o.DMmMmc
    End Function
End Class
