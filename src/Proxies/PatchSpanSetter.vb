''' <summary>
''' Writes an Insert's PatchingUSpans; PatchSpanSource.GetValue reads the same property back.
''' </summary>
Friend NotInheritable Class PatchSpanSetter
    Friend Shared Sub SetValue(o As Insert, value As Double)
        o.PatchingUSpans = value
    End Sub
End Class
