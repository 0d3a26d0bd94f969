''' <summary>
''' Writes ThymbolDepth with no validation; LastParamReaderB reads it back.
''' </summary>
Friend NotInheritable Class LastParamSetterB
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ThymbolDepth = value
    End Sub
End Class
