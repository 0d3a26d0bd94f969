' The last by foot, as the fit commands of Commands.vb read it: a member of each command, because a
' module function of that name (ImportFootSteps.GetLast, the document's last) already stands in the
' namespace (DESIGN.md "Members that exist nowhere").
Namespace BrariRex
    Partial Public Class AdjustFitCustomization
        Private Shared Function GetLast(foot As Integer) As Last
            Return BrariRexPlugIn.Instance.LastActive
        End Function
    End Class

    Partial Public Class AdjustOrthoticToBlank
        Private Shared Function GetLast(foot As Integer) As Last
            Return BrariRexPlugIn.Instance.LastActive
        End Function
    End Class
End Namespace
