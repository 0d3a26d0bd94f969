''' <summary>
''' Reads the Insert's PatchingUSpans, the property PatchSpanSetter.SetValue writes.
''' </summary>
Friend NotInheritable Class PatchSpanSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.PatchingUSpans
    End Function
End Class
