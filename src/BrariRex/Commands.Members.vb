' The parts by foot, as the fit commands of Commands.vb read them: members of each command, because
' module functions of these names (ImportFootSteps.GetLast/GetInsert/GetBottom, which take the
' plug-in) already stand in the namespace (DESIGN.md "Members that exist nowhere"). One foot is in
' session, so each is the plug-in's active part.
Namespace BrariRex
    Partial Public Class AdjustCSPlanePositions
        Private Shared Function GetInsert(foot As Integer) As Insert
            Return BrariRexPlugIn.Instance.InsertActive
        End Function
    End Class

    Partial Public Class AdjustFitCustomization
        Private Shared Function GetLast(foot As Integer) As Last
            Return BrariRexPlugIn.Instance.LastActive
        End Function
        Private Shared Function GetInsert(foot As Integer) As Insert
            Return BrariRexPlugIn.Instance.InsertActive
        End Function
    End Class

    Partial Public Class AdjustOrthoticToBlank
        Private Shared Function GetLast(foot As Integer) As Last
            Return BrariRexPlugIn.Instance.LastActive
        End Function
        Private Shared Function GetInsert(foot As Integer) As Insert
            Return BrariRexPlugIn.Instance.InsertActive
        End Function
        Private Shared Function GetBottom(foot As Integer) As Bottom
            Return BrariRexPlugIn.Instance.BottomActive
        End Function
    End Class

    Partial Public Class CopyObjectToMultiplePoints
        Private Shared Function GetBottom(foot As Integer) As Bottom
            Return BrariRexPlugIn.Instance.BottomActive
        End Function
    End Class
End Namespace
