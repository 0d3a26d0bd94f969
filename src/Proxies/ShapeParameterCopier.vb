''' <summary>
''' Returns whatever Bottom.Clone gives back, typed as Bottom; ShapeParameterRestorer.Restore can
''' later make such a Bottom active again.
''' </summary>
Friend NotInheritable Class ShapeParameterCopier
    Friend Shared Function Copy(o As Bottom) As Bottom
        Return o.Clone()
    End Function
End Class
