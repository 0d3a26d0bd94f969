''' <summary>
''' Returns ThymbolFixingScrewHoleDepth, the value LastParamSetterF and LastSetter06 assign.
''' </summary>
Friend NotInheritable Class LastPinDepthReader
    Friend Shared Function GetPinDepth(o As Last) As Double
        Return o.ThymbolFixingScrewHoleDepth
    End Function
End Class
