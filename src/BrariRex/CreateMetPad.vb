' Places a met pad on the sole interactively. After the login and pending-edit checks it refreshes
' the plugin's met pad instance, switches to a maximised parallel top view, takes a picked point
' projected onto the sole along Z, and asks for three sizes seeded from the spacing setting. A
' temporary copy of the sole is added, another command is driven through RunScript, and the
' changed geometry is read back from that copy before the copy is deleted. Contact and overlap
' checks then decide whether the previous met pad object is replaced by the result brep; failed
' checks show a message and still return Success.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.BrowserWindow
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports BrariRex.BrariRex.BrariRexPlugIn
Imports Rhino.ApplicationSettings
Imports BrariRex.BrariRex

Namespace BrariRex
    ''' <summary>
    ''' The ScriptRunner style is what lets this command call RhinoApp.RunScript further down.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("c11e42e2-e237-4eda-b197-c2012f93772e"), _
     CommandStyle(Style.ScriptRunner)>
    Public Class CreateMetPad
        Inherits Command

        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        ''' <summary>
        ''' The only instance of this command.
        ''' </summary>
        Private Shared _instance As CreateMetPad
        Public Shared ReadOnly Property Instance() As CreateMetPad
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>
        ''' The command name as it appears on the Rhino command line.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "CreateMetPad"
            End Get
        End Property

        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result

            Dim actView As Rhino.Display.RhinoView
            Dim BrepOnMesh As Point3d
            Dim LinePointOnBrep As Point3d

            If Not BrariRexPlugIn.Instance.IfBrariRexLoginBtnClicked Then
                BrariRexPlugIn.Instance.ShowLoginMessage()
                Return Result.Failure
            End If

            ' The edit flag and the Edit button are reset before the pending check, so they change
            ' even when the command then fails.
            BrariRexPlugIn.Instance.ifEditStarted = False

            BrariRexPlugIn.Instance.m_UserControl.EditButton.Enabled = True

            If BrariRexPlugIn.Instance.MetPadSettings.CurrentlyEditing Then
                MsgBox("The previous operation has not been completed.")
                Return Result.Failure
            End If

            ' The met pad instance is refreshed before the view setup and before every later read
            ' of CreateMetPadInstance.
            BrariRexPlugIn.Instance.UpdatedCreateMetPadInstance(doc)

            BrariRexPlugIn.Instance.EditInsoleButtonClicked()

            ' The met pad view is made active and saved as a named view, then made active and
            ' maximised again; ifViewChanged is cleared in between.
            doc.Views.ActiveView = BrariRexPlugIn.Instance.CreateMetPadView
            BrariRexPlugIn.Instance.ifViewChanged = False
            RhinoDoc.ActiveDoc.Views.ActiveView.Maximized = True
            doc.NamedViews.Add("CreateMetPadView", BrariRexPlugIn.Instance.CreateMetPadView.ActiveViewportID)
            doc.Views.ActiveView = BrariRexPlugIn.Instance.CreateMetPadView
            doc.Views.ActiveView.Maximized = True

            Dim vp As Rhino.Display.RhinoViewport = BrariRexPlugIn.Instance.CreateMetPadView.ActiveViewport

            Dim objAttributes As Object
            Dim bakObjid As System.Guid
            Dim GtCx As Double
            Dim lgth As Double
            Dim mpHigh As Double
            Dim GtCyPre As Double

            Dim basePlane As Plane = Plane.WorldXY
            Dim baseOrigin As Point3d = basePlane.Origin
            ' The plan view is set on world XY through the origin, with its x direction built from
            ' DataTables values.
            Dim xDirection As New Vector3d(DataTables.GetDouble(9), DataTables.GetDouble(13), DataTables.GetDouble(13))
            basePlane = Plane.WorldXY
            vp.SetToPlanView(baseOrigin, xDirection, basePlane.Normal, True)
            doc.Views.ActiveView.ActiveViewport.ZoomExtents()

            actView = doc.Views.ActiveView
            ' Parallel projection is applied only when the view is not already parallel, so an
            ' existing parallel view is not redrawn here.
            If actView IsNot Nothing AndAlso actView.ActiveViewport.IsParallelProjection = False Then
                actView.ActiveViewport.ChangeToParallelProjection(True)
                actView.Redraw()
            End If

            ' Object snaps are cleared so the picked point is taken as clicked.
            ModelAidSettings.OsnapModes = OsnapModes.None

            doc.Views.RedrawEnabled = True
            ' A cancelled or failed pick returns its own result before anything is added to the
            ' document.
            Dim pickResult As Result = Rhino.Input.RhinoGet.GetPoint("メット・パッドの水平面位置を指示してください。", False, LinePointOnBrep)
            If pickResult <> Result.Success Then
                Return pickResult
            End If

            Dim mpBrepArray() As Brep = {BrariRexPlugIn.Instance.CreateMetPadInstance.SoleBrep}
            Dim mpPointArray() As Point3d = {LinePointOnBrep}
            ' The pick is projected along Z onto the sole and only the first hit is used, so a
            ' pick that misses the sole leaves no element at index 0.
            BrepOnMesh = Rhino.Geometry.Intersect.Intersection.ProjectPointsToBreps(mpBrepArray, mpPointArray, Vector3d.ZAxis, DataTables.GetDouble(16))(0)

            ' objAttributes is declared as Object, so DeleteUserString is resolved at run time on
            ' whatever CreateAttributes returns.
            objAttributes = BrariRexPlugIn.Instance.MetPadSettings.CreateAttributes()
            objAttributes.DeleteUserString("CreateMetPadString")

            ' bakObjid identifies the temporary sole copy that the script works on and that is
            ' read back and deleted afterwards.
            bakObjid = doc.Objects.AddBrep(BrariRexPlugIn.Instance.CreateMetPadInstance.SoleBrep, CType(objAttributes, ObjectAttributes))

            ' The defaults scale with AkSpacing as 2, 29 and 10 times; with AkSpacing 1.5 they are
            ' 3, 43.5 and 15, and they are passed to Util.GetValue in that order.
            GtCx = BrariRexPlugIn.Instance.PeSetting.AkSpacing() * 2.0
            lgth = 29 * BrariRexPlugIn.Instance.PeSetting.AkSpacing()
            mpHigh = BrariRexPlugIn.Instance.PeSetting.AkSpacing() * 10.0
            Util.GetValue("間隔", True, GtCx)
            Util.GetValue("長さ", True, lgth)
            Util.GetValue("高さ", True, mpHigh)

            ' GtCx and lgth are swapped after the prompts, so the values 3 and 43.5 become GtCx
            ' 43.5 and lgth 3.
            GtCyPre = GtCx
            GtCx = lgth
            lgth = GtCyPre

            ' Redraw stays off through the script and is re-enabled before every return below.
            doc.Views.RedrawEnabled = False

            ' Labels alternate with values and the nine strings are joined with no separator; the
            ' projected point goes in slot 5 and the height in slot 7.
            Dim prmCmds(8) As String
            prmCmds(0) = "間隔"
            prmCmds(1) = Util.ReturnMMinString(GtCx)
            prmCmds(2) = "長さ"
            prmCmds(3) = Util.ReturnMMinString(lgth)
            prmCmds(4) = "高さ"
            prmCmds(5) = BrepOnMesh.ToString()
            prmCmds(6) = "外周"
            prmCmds(7) = Util.ReturnMMinString(mpHigh)
            prmCmds(8) = "輪郭"
            RhinoApp.RunScript(String.Concat(prmCmds), False)

            ' The geometry left on the temporary object after the script becomes MetPadBrep;
            ' TryCast gives Nothing when it is not a Brep.
            BrariRexPlugIn.Instance.CreateMetPadInstance.MetPadBrep = TryCast(doc.Objects.Find(bakObjid).Geometry, Brep)

            doc.Objects.Delete(bakObjid, True)

            ' Each pending flag is cleared only after its check passes, so a failed check runs
            ' again on the next use of the command.
            If BrariRexPlugIn.Instance.CreateMetPadInstance.IfContactCheckPending Then
                If Not BrariRexPlugIn.Instance.CreateMetPadInstance.IsContactingSole(doc) Then
                    MsgBox("MetPadがSoleと接触していません。")
                    doc.Views.RedrawEnabled = True
                    Return Result.Success
                End If
                BrariRexPlugIn.Instance.CreateMetPadInstance.IfContactCheckPending = False
            End If

            If BrariRexPlugIn.Instance.CreateMetPadInstance.IfOverlapCheckPending Then
                If Not BrariRexPlugIn.Instance.CreateMetPadInstance.IsOverlapFree(doc, True) Then
                    MsgBox("Failed to create sole.")
                    doc.Views.RedrawEnabled = True
                    Return Result.Success
                End If
                BrariRexPlugIn.Instance.CreateMetPadInstance.IfOverlapCheckPending = False
            End If

            ' After PrepareMetPad both checks always run, overlap first and then contact, and
            ' either failure leaves the previous met pad object in place.
            BrariRexPlugIn.Instance.CreateMetPadInstance.PrepareMetPad(doc, True)

            If Not BrariRexPlugIn.Instance.CreateMetPadInstance.IsOverlapFree(doc, False) Then
                MsgBox("Failed to create sole.")
                doc.Views.RedrawEnabled = True
                Return Result.Success
            ElseIf Not BrariRexPlugIn.Instance.CreateMetPadInstance.IsContactingSole(doc) Then
                MsgBox("MetPadがSoleと接触していません。")
                doc.Views.RedrawEnabled = True
                Return Result.Success
            Else
                ' The previous met pad object is deleted and its id replaced with the new
                ' object's, so the next successful run deletes this one.
                doc.Objects.Delete(BrariRexPlugIn.Instance.CreateMetPadInstance.MetPadObjectId, True)
                BrariRexPlugIn.Instance.CreateMetPadInstance.MetPadObjectId = doc.Objects.AddBrep(BrariRexPlugIn.Instance.CreateMetPadInstance.MetPadResultBrep, CType(BrariRexPlugIn.Instance.MetPadSettings.CreateAttributes(), ObjectAttributes))

                actView = doc.Views.ActiveView
                If actView IsNot Nothing AndAlso actView.ActiveViewport.IsPerspectiveProjection = False Then
                    ' The view returns to perspective only when it is not already perspective,
                    ' with the lens value taken from DataTables.
                    actView.ActiveViewport.ChangeToPerspectiveProjection(True, DataTables.GetDouble(64))
                End If

                doc.Views.RedrawEnabled = True
                doc.Views.Redraw()

                Return Result.Success
            End If

        End Function
    End Class
End Namespace
