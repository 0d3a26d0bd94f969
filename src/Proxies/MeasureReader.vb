Friend NotInheritable Class MeasureReader02
    Friend Shared Function Read(l As Last) As Double
        Return l.TmxyCornerY
    End Function
End Class
Friend NotInheritable Class MeasureReader03
    Friend Shared Function Read(l As Last) As Double
        Return l.TlxyCornerX
    End Function
End Class
Friend NotInheritable Class MeasureReader04
    Friend Shared Function Read(l As Last) As Double
        Return l.TlxyCornerY
    End Function
End Class
