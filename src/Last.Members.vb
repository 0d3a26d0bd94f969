' Members of Last that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last
    ' Part #36 (new build)
    ''' <summary>
    ''' The last's measures from the foot's and the allowances (MainForm.RunDocumentCommand writes
    ''' the allowance totals just before), with the insert's depths carried over: what
    ''' MainForm, BuildDocument and the export commands call through CurveSelectionHelper.
    ''' </summary>
    Friend Sub FitToFoot(foot As Foot, insert As Insert)
        Length = foot.Length + AllowanceLength
        HeelWidth = foot.HeelWidth + AllowanceHeelWidth
        BallWidthPerp = foot.BallWidthPerp + AllowanceBallWidthPerp
        BallGirth = foot.BallGirth + AllowanceBallGirth
        InstepGirth = foot.InstepGirth + AllowanceInstepGirth
        WaistGirth = foot.WaistGirth + AllowanceWaistGirth
        HeelHeight = foot.HeelHeight + AllowanceHeelHeight
        ToeSpring = foot.ToeSpring + AllowanceToeSpring
        InsertDepth = insert.InsertDepth
        InsertDepthAtHeel = insert.InsertDepthAtHeel
        InsertDepthAtToe = insert.InsertDepthAtToe
    End Sub
    ''' <summary>
    ''' Brings back the last's values from the copy the plug-in keeps (LastActiveBackup, cloned when
    ''' a new build starts) unless keepCurrent: RunBrariRexBuild reloads the stored data of a part it
    ''' rebuilds when the caller does not keep the values.
    ''' </summary>
    Friend Sub LoadStoredData(keepCurrent As Boolean)
        If Not keepCurrent Then Create(BrariRex.BrariRexPlugIn.Instance.LastActiveBackup)
    End Sub
End Class
