''' <summary>
''' Five writers, each storing a Double into one sock allowance on a Last: writers 1 to 5 set heel
''' width, ball width, ball girth, instep girth and length, in that order.
''' </summary>
Friend NotInheritable Class ScaledValueWriter1
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceHeelWidthSock = value
    End Sub
End Class
Friend NotInheritable Class ScaledValueWriter2
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallWidthSock = value
    End Sub
End Class
Friend NotInheritable Class ScaledValueWriter3
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirthSock = value
    End Sub
End Class
Friend NotInheritable Class ScaledValueWriter4
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceInstepGirthSock = value
    End Sub
End Class
''' <summary>
''' ScaledValueWriter5 sets AllowanceLengthSock and stores the value without any conversion.
''' </summary>
Friend NotInheritable Class ScaledValueWriter5
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceLengthSock = value
    End Sub
End Class
