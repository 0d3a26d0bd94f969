''' <summary>
''' Returns ChopToeAngle of the Last, while ChopToeDistance is a separate property written by
''' ResultWriter124.
''' </summary>
Friend NotInheritable Class ReferenceWidthReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ChopToeAngle
    End Function
End Class
