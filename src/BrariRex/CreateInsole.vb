' Builds a solid insole from the plugin's foot solid: the foot is meshed, a patch surface is
' fitted to the mesh, that surface is offset by the configured thickness, and a side wall cut from
' the sole plate closes the gap before the three pieces are joined and added to the document.
' Every split keeps one of its first two pieces by comparing bounding-box minima, by Z for the
' side wall and by X for the two faces. The command stops with Failure when the licence check
' fails or an edit is still pending.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.BrowserWindow
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports BrariRex.BrariRex.BrariRexPlugIn

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("e11fea3a-7260-4bd2-9211-1a5da1afb131")> _
    Public Class CreateInsole
        Inherits Command

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' The only instance of this command.
        ''' </summary>
        Private Shared _instance As CreateInsole
        Public Shared ReadOnly Property Instance() As CreateInsole
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>
        ''' The command name as it appears on the Rhino command line.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "CreateInsole"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            If Not BrariRexPlugIn.Instance.CheckLicense() Then
                BrariRexPlugIn.Instance.Preview()
                Return Result.Failure
            End If

            ' The suspended flag and the panel's parent are reset before the pending-edit check,
            ' so they change even when the command then returns Failure.
            BrariRexPlugIn.Instance.IsSuspended = False

            BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True

            If BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing Then
                MsgBox("メタパッドの削除/消去が完了していません。")
                Return Result.Failure
            End If

            ' Only the first mesh from Mesh.CreateFromBrep is used; any further meshes of the foot
            ' solid are ignored.
            Dim OneFootPlantarMesh As Mesh = Mesh.CreateFromBrep(BrariRexPlugIn.Instance.rvtInstance.SolidFoot)(0)

            Dim patchGeometry(0) As GeometryBase
            patchGeometry(0) = OneFootPlantarMesh
            ' The patch is fitted to the mesh alone, with no trimming curve; the four-element
            ' Boolean array is all False, so no patch edge is held fixed.
            Dim InsoleFormBrep As Brep = Brep.CreatePatch(patchGeometry, Nothing, DataTables.GetInt(16), DataTables.GetInt(16), False, False, DataTables.GetDouble(53), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(3) {}, DataTables.GetDouble(16))

            ' The normal is sampled at the parameter pair given by the same DataTables value that
            ' serves as the Z threshold on the next line.
            Dim normal_vector As Vector3d = InsoleFormBrep.Faces(0).NormalAt(DataTables.GetDouble(13), DataTables.GetDouble(13))

            Dim if_normal_vector_positive As Boolean = normal_vector.Z > DataTables.GetDouble(13)

            Dim OffsetBrep As Brep
            ' The offset always runs against the face normal: a normal with positive Z gets the
            ' negated thickness, so with thickness 3 and normal Z 0.9 the face is offset by -3.
            If if_normal_vector_positive Then
                OffsetBrep = InsoleFormBrep.Faces(0).Offset(-BrariRexPlugIn.Instance.InsoleSetting.Thickness(), DataTables.GetDouble(16)).ToBrep()
            Else
                OffsetBrep = InsoleFormBrep.Faces(0).Offset(BrariRexPlugIn.Instance.InsoleSetting.Thickness(), DataTables.GetDouble(16)).ToBrep()
            End If

            ' The sole plate's face is stretched at its East edge by thickness times a DataTables
            ' factor, so the wall reaches across both the patch and its offset.
            Dim SideBrep As Brep = BrariRexPlugIn.Instance.rvtInstance.SolePlateInsole.Faces(0).Extend(IsoStatus.East, BrariRexPlugIn.Instance.InsoleSetting.Thickness() * DataTables.GetDouble(1), False).ToBrep()

            Dim BrepList() As Brep
            Dim curv_bnd As BoundingBox
            Dim ptc As Point3d
            Dim firstValue As Double

            ' Each split reads only pieces 0 and 1. Here the piece with the lower minimum Z is
            ' kept; minima of 0 and 5 keep piece 0.
            BrepList = SideBrep.Split(InsoleFormBrep, DataTables.GetDouble(16))
            curv_bnd = BrepList(0).GetBoundingBox(True)
            ptc = curv_bnd.Min
            firstValue = ptc.Z
            curv_bnd = BrepList(1).GetBoundingBox(True)
            ptc = curv_bnd.Min
            Dim if_first_lower As Boolean = firstValue < ptc.Z
            If if_first_lower Then
                SideBrep = BrepList(0)
            Else
                SideBrep = BrepList(1)
            End If

            ' Cutting the wall by the offset surface keeps the piece with the higher minimum Z,
            ' the reverse of the previous cut.
            BrepList = SideBrep.Split(OffsetBrep, DataTables.GetDouble(16))
            curv_bnd = BrepList(0).GetBoundingBox(True)
            ptc = curv_bnd.Min
            firstValue = ptc.Z
            curv_bnd = BrepList(1).GetBoundingBox(True)
            ptc = curv_bnd.Min
            Dim if_first_higher As Boolean = firstValue > ptc.Z
            If if_first_higher Then
                SideBrep = BrepList(0)
            Else
                SideBrep = BrepList(1)
            End If

            ' The patch is trimmed by the wall and the piece with the smaller minimum X is kept;
            ' the offset surface below is trimmed by the same rule.
            BrepList = InsoleFormBrep.Split(SideBrep, DataTables.GetDouble(16))
            curv_bnd = BrepList(0).GetBoundingBox(True)
            ptc = curv_bnd.Min
            firstValue = ptc.X
            curv_bnd = BrepList(1).GetBoundingBox(True)
            ptc = curv_bnd.Min
            Dim l_or_r As Boolean = firstValue < ptc.X
            If l_or_r Then
                InsoleFormBrep = BrepList(0)
            Else
                InsoleFormBrep = BrepList(1)
            End If

            BrepList = OffsetBrep.Split(SideBrep, DataTables.GetDouble(16))
            curv_bnd = BrepList(0).GetBoundingBox(True)
            ptc = curv_bnd.Min
            firstValue = ptc.X
            curv_bnd = BrepList(1).GetBoundingBox(True)
            ptc = curv_bnd.Min
            If firstValue < ptc.X Then
                OffsetBrep = BrepList(0)
            Else
                OffsetBrep = BrepList(1)
            End If

            ' Wall, patch and offset are joined at the DataTables tolerance and only the first
            ' joined brep is added, so any piece left unjoined is not added.
            Dim footAndInsole(2) As Brep
            footAndInsole(0) = SideBrep
            footAndInsole(1) = InsoleFormBrep
            footAndInsole(2) = OffsetBrep

            Dim BrepOK As Brep = Brep.JoinBreps(footAndInsole, DataTables.GetDouble(16))(0)

            doc.Objects.AddBrep(BrepOK)

            doc.Views.Redraw()

            Return Result.Success
        End Function
    End Class
End Namespace
