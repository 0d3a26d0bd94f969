' Members of MaterialThicknesses that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Partial Public Class MaterialThicknesses

    ' A hidden number table held on MaterialThicknesses (the state codes Bottom.ApplyThicknessScaling's state
    ' machine starts from). Like DataTables it holds no entries; every entry reads as zero.
    Friend Shared Function ComputeOffset(index As Integer) As Integer
        Return 0
    End Function

End Class
