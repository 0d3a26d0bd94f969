''' <summary>
''' Writes ThymbolDiameter with no validation; LastParamReaderA reads it back.
''' </summary>
Friend NotInheritable Class LastParamSetterA
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ThymbolDiameter = value
    End Sub
End Class
