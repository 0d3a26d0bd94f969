''' <summary>
''' Write and SetValue both assign the Last's AllowanceBallGirthSpace, which FirstDistanceReader
''' then reads back.
''' </summary>
Friend NotInheritable Class FirstDistanceWriter
    Friend Shared Sub Write(o As Last, value As Double)
        o.AllowanceBallGirthSpace = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.AllowanceBallGirthSpace = value
    End Sub
End Class
