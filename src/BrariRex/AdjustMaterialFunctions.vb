Imports Rhino
Imports Rhino.Geometry

Namespace BrariRex
''' <summary>
''' The module functions AdjustMaterial calls, which no file declares (DESIGN.md "Members that
''' exist nowhere"). Each reaches the plug-in, its document settings or the active last the way
''' the other commands reach them through their proxies: the licence check, the panel state, the
''' document, the perspective view, and the last's body and curves with their document ids.
''' </summary>
Friend Module AdjustMaterialFunctions

    ''' <summary>The command's English name: its class name.</summary>
    Friend ReadOnly Property sWCt_Adjust_Material As String
        Get
            Return NameOf(AdjustMaterial)
        End Get
    End Property

    ''' <summary>The message and title the other commands show while a design is being edited.</summary>
    Friend ReadOnly Property sMsgStdImplantChangeWorkflow As String
        Get
            Return StringTable.GetString(20557)
        End Get
    End Property

    Friend ReadOnly Property sMsgInsertion As String
        Get
            Return StringTable.GetString(28558)
        End Get
    End Property

    ''' <summary>The name of the command each pass runs on the selection, and the progress prefix.</summary>
    Friend Const STR_ESSENTIAL_ As String = "Essential"
    Friend Const STR_ESSENTIAL As String = "Essential "

    ''' <summary>The plug-in.</summary>
    Friend ReadOnly Property InitialView As BrariRexPlugIn
        Get
            Return BrariRexPlugIn.Instance
        End Get
    End Property

    ''' <summary>The licence check every command starts with, and its refusal message.</summary>
    Friend NotInheritable Class Licensing
        Friend Shared Function IsValid(ByVal p As BrariRexPlugIn) As Boolean
            Return p.CheckLicense()
        End Function

        Friend Shared Sub ShowMessage(ByVal p As BrariRexPlugIn)
            p.Preview()
        End Sub
    End Class

    ''' <summary>Sets whether the plug-in is suspended.</summary>
    Friend Sub Deleting_StdBridge(ByVal p As BrariRexPlugIn, ByVal value As Boolean)
        p.IsSuspended = value
    End Sub

    ''' <summary>The window that holds the panel.</summary>
    Friend Function Update_InitialView(ByVal panel As Control) As Control
        Return panel.Parent
    End Function

    Friend Sub ActualView(ByVal c As Control, ByVal value As Boolean)
        c.Enabled = value
    End Sub

    Friend Function OpenSettings(ByVal p As BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function

    ''' <summary>Whether a design is being edited.</summary>
    Friend Function Is_Montado(ByVal settings As DocumentSettings) As Boolean
        Return settings.CurrentlyEditing
    End Function

    Friend Sub Active_Doc(ByVal p As BrariRexPlugIn, ByVal doc As RhinoDoc)
        p.Doc = doc
    End Sub

    Friend Sub Layer_Insert(ByVal p As BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub

    Friend Function ToolBox_Level(ByVal p As BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function

    Friend Sub Verify_Toolbox(ByVal views As Rhino.DocObjects.Tables.ViewTable, ByVal view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub

    Friend Sub Active_ToolBox_var(ByVal p As BrariRexPlugIn, ByVal value As Boolean)
        p.IsInitialized = value
    End Sub

    Friend Function Setting_Bridge_Insert(ByVal p As BrariRexPlugIn) As Last
        Return p.LastActive
    End Function

    Friend Function Setting_Seat_Insert(ByVal p As BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function

    Friend Function Setting_Insert_Insert(ByVal p As BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function

    Friend Function Setting_Foot_Insert(ByVal p As BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function

    ''' <summary>
    ''' The passes and the cage of the point-to-point deformation: the command sets them, then
    ''' runs that many passes over a cage of X by Y by Z points.
    ''' </summary>
    Friend Sub Set_BoxTray(ByVal settings As DocumentSettings, ByVal value As Integer)
        settings.P2PItterations = value
    End Sub

    Friend Sub Set_BoxTray_default(ByVal settings As DocumentSettings, ByVal value As Integer)
        settings.P2PCagePointsX = value
    End Sub

    Friend Sub Set_Corner_Control(ByVal settings As DocumentSettings, ByVal value As Integer)
        settings.P2PCagePointsY = value
    End Sub

    Friend Sub Set_Tol_Level(ByVal settings As DocumentSettings, ByVal value As Integer)
        settings.P2PCagePointsZ = value
    End Sub

    Friend Function Bridge_Level(ByVal settings As DocumentSettings) As Integer
        Return settings.P2PItterations
    End Function

    Friend Function BridPos_Level(ByVal settings As DocumentSettings) As Integer
        Return settings.P2PCagePointsX
    End Function

    Friend Function BridNotch_Level(ByVal settings As DocumentSettings) As Integer
        Return settings.P2PCagePointsY
    End Function

    Friend Function BridThickness_Level(ByVal settings As DocumentSettings) As Integer
        Return settings.P2PCagePointsZ
    End Function

    ''' <summary>The id of the last's body in the document, and the body itself.</summary>
    Friend Function StdBridge(ByVal shoeLast As Last) As Guid
        Return shoeLast.BLID
    End Function

    Friend Sub Set_StdBridge(ByVal shoeLast As Last, ByVal body As Brep)
        shoeLast.BL = body
    End Sub

    ''' <summary>The id of the last's CHmA curve in the document.</summary>
    Friend Function InnerCurve(ByVal shoeLast As Last) As Guid
        Return shoeLast.CHmAID
    End Function

    Friend Sub Set_InnerCurve(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CHmA = curve
    End Sub

    ''' <summary>The id of the last's CLb curve in the document.</summary>
    Friend Function PDWN_In(ByVal shoeLast As Last) As Guid
        Return shoeLast.CLbID
    End Function

    Friend Sub Set_PDWN_In(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CLb = curve
    End Sub

    ''' <summary>The id of the last's CLbm curve in the document.</summary>
    Friend Function PDWN_Sx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CLbmID
    End Function

    Friend Sub Set_PDWN_Sx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CLbm = curve
    End Sub

    ''' <summary>The id of the last's CLbl curve in the document.</summary>
    Friend Function PDWN_Dx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CLblID
    End Function

    Friend Sub Set_PDWN_Dx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CLbl = curve
    End Sub

    ''' <summary>The id of the last's CBG curve in the document.</summary>
    Friend Function PUPV_In(ByVal shoeLast As Last) As Guid
        Return shoeLast.CBGID
    End Function

    Friend Sub Set_PUPV_In(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CBG = curve
    End Sub

    ''' <summary>The id of the last's CBGm curve in the document.</summary>
    Friend Function PUPV_Sx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CBGmID
    End Function

    Friend Sub Set_PUPV_Sx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CBGm = curve
    End Sub

    ''' <summary>The id of the last's CBGl curve in the document.</summary>
    Friend Function PUPV_Dx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CBGlID
    End Function

    Friend Sub Set_PUPV_Dx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CBGl = curve
    End Sub

    ''' <summary>The id of the last's CIG curve in the document.</summary>
    Friend Function PDWV_In(ByVal shoeLast As Last) As Guid
        Return shoeLast.CIGID
    End Function

    Friend Sub Set_PDWV_In(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CIG = curve
    End Sub

    ''' <summary>The id of the last's CIGm curve in the document.</summary>
    Friend Function PDWV_Sx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CIGmID
    End Function

    Friend Sub Set_PDWV_Sx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CIGm = curve
    End Sub

    ''' <summary>The id of the last's CIGl curve in the document.</summary>
    Friend Function PDWV_Dx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CIGlID
    End Function

    Friend Sub Set_PDWV_Dx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CIGl = curve
    End Sub

    ''' <summary>The id of the last's CWG curve in the document.</summary>
    Friend Function PDWM_In(ByVal shoeLast As Last) As Guid
        Return shoeLast.CWGID
    End Function

    Friend Sub Set_PDWM_In(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CWG = curve
    End Sub

    ''' <summary>The id of the last's CWGm curve in the document.</summary>
    Friend Function PDWM_Sx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CWGmID
    End Function

    Friend Sub Set_PDWM_Sx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CWGm = curve
    End Sub

    ''' <summary>The id of the last's CWGl curve in the document.</summary>
    Friend Function PDWM_Dx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CWGlID
    End Function

    Friend Sub Set_PDWM_Dx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CWGl = curve
    End Sub

    ''' <summary>The id of the last's CW2G curve in the document.</summary>
    Friend Function PUPM_In(ByVal shoeLast As Last) As Guid
        Return shoeLast.CW2GID
    End Function

    Friend Sub Set_PUPM_In(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CW2G = curve
    End Sub

    ''' <summary>The id of the last's CW2Gm curve in the document.</summary>
    Friend Function PUPM_Sx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CW2GmID
    End Function

    Friend Sub Set_PUPM_Sx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CW2Gm = curve
    End Sub

    ''' <summary>The id of the last's CW2Gl curve in the document.</summary>
    Friend Function PUPM_Dx(ByVal shoeLast As Last) As Guid
        Return shoeLast.CW2GlID
    End Function

    Friend Sub Set_PUPM_Dx(ByVal shoeLast As Last, ByVal curve As NurbsCurve)
        shoeLast.CW2Gl = curve
    End Sub

End Module
End Namespace
