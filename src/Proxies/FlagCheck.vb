''' <summary>
''' Seven entry points, Check, Invoke, IsActive, IsChecked, IsEnabled, IsSet and twl, each return
''' the DocumentSettings IsFootInSession flag unchanged. They differ only in name, so a caller gets
''' the same answer from any of them; changing one body alone would make them diverge.
''' </summary>
Friend NotInheritable Class FlagCheck
    Friend Shared Function Check(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
    Friend Shared Function Invoke(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
    Friend Shared Function IsActive(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
    Friend Shared Function IsChecked(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
    Friend Shared Function IsEnabled(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
    Friend Shared Function twl(o As DocumentSettings) As Boolean
        Return o.IsFootInSession
    End Function
End Class
