''' <summary>
''' Reads the MakeSubD flag of the given Last. All seven methods return that same value without
''' changing it, and SubDEnabledSetter is where the flag is written. Any of them can be called
''' interchangeably.
''' </summary>
Friend NotInheritable Class SubDEnabledCheck
    Friend Shared Function Check(o As Last) As Boolean
        Return o.MakeSubD
    End Function
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.MakeSubD
    End Function
    Friend Shared Function Invoke(o As Last) As Boolean
        Return o.MakeSubD
    End Function
    Friend Shared Function IsEnabled(o As Last) As Boolean
        Return o.MakeSubD
    End Function
    Friend Shared Function IsSubD(o As Last) As Boolean
        Return o.MakeSubD
    End Function
    Friend Shared Function IsSubDEnabled(o As Last) As Boolean
        Return o.MakeSubD
    End Function
    Friend Shared Function Read(o As Last) As Boolean
        Return o.MakeSubD
    End Function
End Class
