Friend NotInheritable Class OptionReader1
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.LengthAdapt
    End Function
End Class
Friend NotInheritable Class OptionReader2
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BallGirthAdapt
    End Function
End Class
Friend NotInheritable Class OptionReader3
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.InstepGirthAdapt
    End Function
End Class
Friend NotInheritable Class OptionReader4
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.BallWidthAuto
    End Function
End Class
Friend NotInheritable Class OptionReader5
    Friend Shared Function IsSet(o As DocumentSettings) As Boolean
        Return o.HeelHeightAuto
    End Function
End Class
