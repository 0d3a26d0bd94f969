''' <summary>
''' Overloaded GetValue: an Insert yields GrooveDepth and a Last yields WGClQzMult, with the
''' overload chosen by argument type.
''' </summary>
Friend NotInheritable Class LabelValueSource
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.GrooveDepth
    End Function
    Friend Shared Function GetValue(o As Last) As Double
        Return o.WGClQzMult
    End Function
End Class
