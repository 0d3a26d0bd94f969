''' <summary>
''' Writes ThymbolFixingScrewHoleDepth; LastPinDepthReader reads the same property back.
''' </summary>
Friend NotInheritable Class LastParamSetterF
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ThymbolFixingScrewHoleDepth = value
    End Sub
End Class
