' Members of DeactivatebravoTor that files of the first commit call and that no file declares
' (DESIGN.md, "Members that exist nowhere").
Namespace BrariRex
    Partial Public Class DeactivatebravoTor
        ' The build buttons
        ' The state key a table-driven state machine (Bottom.ApplyThicknessScaling's ApplyThicknessScaling) takes: the
        ' table entry, as Morph.ResolveStateKey gives it.
        Friend Shared Function SelectConstant(index As Integer) As Integer
            Return DataTables.GetInt(index)
        End Function
    End Class
End Namespace
