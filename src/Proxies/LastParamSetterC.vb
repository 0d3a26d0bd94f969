''' <summary>
''' Writes ThymbolHeadDiameter with no validation; LastParamReaderC reads it back.
''' </summary>
Friend NotInheritable Class LastParamSetterC
    Friend Shared Sub Apply(ByVal l As Last, ByVal value As Double)
        l.ThymbolHeadDiameter = value
    End Sub
End Class
