''' <summary>
''' GetName and Read are identical: both return the Assembly object that defines the given type.
''' </summary>
Friend NotInheritable Class NameReader
    Friend Shared Function GetName(t As System.Type) As System.Reflection.Assembly
        Return t.Assembly
    End Function
    Friend Shared Function Read(ByVal t As System.Type) As System.Reflection.Assembly
        Return t.Assembly
    End Function
End Class
