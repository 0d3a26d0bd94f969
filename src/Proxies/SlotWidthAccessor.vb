''' <summary>
''' Returns the GrooveDepth of an Insert as a Double, read directly.
''' </summary>
Friend NotInheritable Class SlotWidthAccessor
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.GrooveDepth
    End Function
End Class
