' Commits the bottom's prepared 2D curves and coupler geometry to the Rhino document, picking the
' set by the type number of the shared SolnetiaGlobals bottom. Types 13, 21, 1 and 58 add four
' bottom outline curves and then a coupler. Types 24 and 9 add a coupler and then inner, tape, mid
' and outer test curves. The coupler becomes a document object only when the last is separated or
' AutoSeparate is on; otherwise it is drawn in the preview conduit. Each returned object ID is
' kept in the field named after its curve plus ID.
Imports System.Drawing
Imports Rhino
Imports BrariRex.SolnetiaMethods
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.DocObjects.Tables

Partial Public Class Bottom
#Region "프로그램 옵션"
    ''' <summary>
    ''' Returns True on every path, even for bottom types outside both groups where nothing is
    ''' added. Cancel and an inactive bottom only stop the work partway, so the result does not show
    ''' what was committed.
    ''' </summary>
    Friend Function CommitObject(ByVal doc As RhinoDoc, ByVal Cancel As Boolean) As Boolean
        RhinoApp.WriteLine("프리뷰 지오메트리를 생성합니다.")
        Dim _Bottom As Bottom = SolnetiaGlobals.Bottom
        Dim _Last As Last = SolnetiaGlobals.Last
        Dim S As DocumentSettings = SolnetiaGlobals.DocumentSettings
        If _Bottom.BottomTypeByNumber = 13 Or _Bottom.BottomTypeByNumber = 21 Or _Bottom.BottomTypeByNumber = 1 Or _Bottom.BottomTypeByNumber = 58 Then
            ' One attributes object is reused. Name is set before each AddCurve so each curve in
            ' the document carries its own name.
            Dim bottomAtt As Object = SolnetiaGlobals.DocumentSettings.BottomAttributes
            bottomAtt.Name = "Bottom2D"
            Bottom2DID = doc.Objects.AddCurve(Bottom2D, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "BottomL2D"
            BottomL2DID = doc.Objects.AddCurve(BottomL2D, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "BottomR2D"
            BottomR2DID = doc.Objects.AddCurve(BottomR2D, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "BottomD2D"
            BottomD2DID = doc.Objects.AddCurve(BottomD2D, CType(bottomAtt, ObjectAttributes))
            ' In this group Cancel and IsActive are checked only after the four outline curves are
            ' added, so those curves stay in the document on the early return.
            If Cancel Then Return True
            If Not SolnetiaGlobals.Bottom.IsActive Then Return True
            Dim view As Rhino.Display.RhinoView = doc.Views.ActiveView
            ' Only a non-perspective active view is switched, with 54 passed as the lens length.
            ' With no active view this step is skipped.
            If view IsNot Nothing AndAlso Not view.ActiveViewport.IsPerspectiveProjection Then
                view.ActiveViewport.ChangeToPerspectiveProjection(True, 54)
            End If
            bottomAtt = SolnetiaGlobals.DocumentSettings.COPAttributes
            bottomAtt.Name = "Coupler2D"
            If Not Me.ChangeHole Or _Bottom.BottomTypeByNumber <> 24 Or _Bottom.BottomTypeByNumber <> 9 Then
                ' GetBool gives False when AutoSeparate is unset. An unseparated last then only
                ' gets a preview drawing, and the ID field is left as it was.
                If _Last.IsSeparated Or SolnetiaGlobals.Settings.GetBool("AutoSeparate", False) Then
                    Coupler2D_UpperID = doc.Objects.Add(Coupler2D_Upper, CType(bottomAtt, ObjectAttributes))
                    ' Type 58 has a second upper coupler curve, handled the same way as the first.
                    If Me.BottomTypeByNumber = 58 Then Coupler2D_Upper2ID = doc.Objects.Add(Coupler2D_Upper2, CType(bottomAtt, ObjectAttributes))
                Else
                    PreviewModule.PreviewConduit.DrawObject(Coupler2D_Upper, "Preview", Color.Empty)
                    If Me.BottomTypeByNumber = 58 Then PreviewModule.PreviewConduit.DrawObject(Coupler2D_Upper2, "Preview", Color.Empty)
                End If
            Else
                If _Last.IsSeparated Or SolnetiaGlobals.Settings.GetBool("AutoSeparate", False) Then
                    Coupler2DID = doc.Objects.AddObject(Coupler2D, CType(bottomAtt, ObjectAttributes))
                Else
                    PreviewModule.PreviewConduit.DrawObject(Coupler2D.CurveGeometry, "Preview", Color.Empty)
                End If
            End If
        ElseIf _Bottom.BottomTypeByNumber = 24 Or _Bottom.BottomTypeByNumber = 9 Then
            '' 200707 IF 문 추가하다
            If Cancel Then Return True
            If Not SolnetiaGlobals.Bottom.IsActive Then Return True
            ' Unlike the first group, nothing is added before Cancel and IsActive are checked.
            Dim bottomAtt As Object = SolnetiaGlobals.DocumentSettings.COPAttributes
            bottomAtt.Name = "Coupler2D"
            If Not Me.ChangeHole Then
                If _Last.IsSeparated Or SolnetiaGlobals.Settings.GetBool("AutoSeparate", False) Then
                    Coupler2D_UpperID = doc.Objects.Add(Coupler2D_Upper, CType(bottomAtt, ObjectAttributes))
                Else
                    PreviewModule.PreviewConduit.DrawObject(Coupler2D_Upper, "Preview", Color.Empty)
                End If
            Else
                ' Any exception while adding or drawing the whole coupler is discarded, so the
                ' test curves below are still added.
                Try
                    If _Last.IsSeparated Or SolnetiaGlobals.Settings.GetBool("AutoSeparate", False) Then
                        Coupler2DID = doc.Objects.AddObject(Coupler2D, CType(bottomAtt, ObjectAttributes))
                    Else
                        PreviewModule.PreviewConduit.DrawObject(Coupler2D.CurveGeometry, "Preview", Color.Empty)
                    End If
                Catch ex As Exception
                End Try
            End If
            ' These curves go into the document whether or not the last is separated, all under
            ' the COP attributes.
            bottomAtt.Name = "Inner2D_U_testC"
            Inner2D_U_testCID = doc.Objects.AddCurve(Inner2D_U_testC, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "Inner2D_L_testC"
            Inner2D_L_testCID = doc.Objects.AddCurve(Inner2D_L_testC, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "TapeL_15"
            TapeL_15ID = doc.Objects.AddCurve(TapeL_15, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "TapeR_15"
            TapeR_15ID = doc.Objects.AddCurve(TapeR_15, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "MidU_30r"
            MidU_30rID = doc.Objects.AddCurve(MidU_30r, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "MidC"
            MidCID = doc.Objects.AddCurve(MidC, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "MidD_30r"
            MidD_30rID = doc.Objects.AddCurve(MidD_30r, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "Mid2DL_testC"
            Mid2DL_testCID = doc.Objects.AddCurve(Mid2DL_testC, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "Outer2D_U_testC"
            Outer2D_U_testCID = doc.Objects.AddCurve(Outer2D_U_testC, CType(bottomAtt, ObjectAttributes))
            bottomAtt.Name = "Outer2D_D_testC"
            Outer2D_D_testCID = doc.Objects.AddCurve(Outer2D_D_testC, CType(bottomAtt, ObjectAttributes))
        End If
        Return True
    End Function

    Friend Function ProcessCommit(ByVal doc As RhinoDoc) As Boolean
        Dim result As Boolean
        Dim _Bottom As Bottom = SolnetiaGlobals.Bottom
        ' These are the same four types as the first group in CommitObject. Any other type leaves
        ' result at its default of False without calling CommitBottom.
        Dim isBottomType As Boolean = _Bottom.BottomTypeByNumber = 13 Or _Bottom.BottomTypeByNumber = 21 Or _Bottom.BottomTypeByNumber = 1 Or _Bottom.BottomTypeByNumber = 58
        If isBottomType Then
            result = Me.CommitBottom(doc)
        End If
        Return result
    End Function
#End Region

End Class
