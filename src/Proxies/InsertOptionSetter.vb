''' <summary>
''' Four write-only proxies, each assigning one Boolean option on the given Insert; none of them
''' checks the value or rebuilds any geometry. InsertOptionSetter3 writes PostShell, the flag that
''' InsertOptionCheck reads.
''' </summary>
Friend NotInheritable Class InsertOptionSetter1
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.UseDiagonalBallLine = value
    End Sub
End Class
Friend NotInheritable Class InsertOptionSetter2
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.AdjustThreeQuarterShellEdgeToLastBottom = value
    End Sub
End Class
Friend NotInheritable Class InsertOptionSetter3
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.PostShell = value
    End Sub
End Class
''' <summary>
''' Writes the same property as InsertOptionWriterB.SetValue.
''' </summary>
Friend NotInheritable Class InsertOptionSetter4
    Friend Shared Sub Write(o As Insert, value As Boolean)
        o.ArchHeightAsRatioOfArchLength = value
    End Sub
End Class
