''' <summary>
''' Reads the BottomTypeByNumber value of a bottom as a Double. The four methods make the same read
''' under different names, and CurveOptionSetter writes this value.
''' </summary>
Friend NotInheritable Class CurveKind
    Friend Shared Function tja(o As Bottom) As Double
        Return o.BottomTypeByNumber
    End Function
    Friend Shared Function Invoke(o As Bottom) As Double
        Return o.BottomTypeByNumber
    End Function
    Friend Shared Function GetKind(o As Bottom) As Double
        Return o.BottomTypeByNumber
    End Function
    Friend Shared Function GetValue(o As Bottom) As Double
        Return o.BottomTypeByNumber
    End Function
End Class
