''' <summary>
''' Returns the SandalGrooveStyle string of an Insert; GetValue and GetName return that same
''' property.
''' </summary>
Friend NotInheritable Class DocumentHandleProvider
    Friend Shared Function GetValue(o As Insert) As String
        Return o.SandalGrooveStyle
    End Function
    Friend Shared Function GetName(o As Insert) As String
        Return o.SandalGrooveStyle
    End Function
End Class
