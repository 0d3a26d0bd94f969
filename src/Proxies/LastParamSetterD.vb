''' <summary>
''' Writes ThymbolHeadDepth with no validation; LastParamReaderD reads it back.
''' </summary>
Friend NotInheritable Class LastParamSetterD
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ThymbolHeadDepth = value
    End Sub
End Class
