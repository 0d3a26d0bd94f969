' The types and module functions the commands of Commands.FormAndDepthCommands.vb call and that no file declares
' (DESIGN.md, "Members that exist nowhere"): the step flags of the foot placement, the licence state
' it starts from, and the steps themselves, each on the program's last, insert and bottom.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input

Namespace BrariRex

''' <summary>The step the placement flow is at: running (play or pause) and which branch to take.</summary>
Friend Module Command_steps
    Friend Const statePlaySingleStep As Integer = 1
    Friend Const statePauseSingleStep As Integer = 2
    Friend programRunning As Integer
    Friend lastStep As Boolean
    Friend previousStage As Boolean
    Friend beforeUpdateLast As Boolean
    Friend updateLast As Boolean
End Module

''' <summary>The state the commands run in: licensed (BrariRexPlugIn.activeWithBridedor2) or not.</summary>
Friend NotInheritable Class StateManagement
    Friend Shared Function GetState(p As BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
End Class

''' <summary>The last, insert, bottom and foot the placement works on.</summary>
Friend NotInheritable Class ModelData
    Public Property Last As Last
    Public Property Insert As Insert
    Public Property Bottom As Bottom
    Public Property Foot As Foot
End Class

''' <summary>Whether the design has been built in this session.</summary>
Friend NotInheritable Class LatestBuildData
    Public Property isLatestBuild As Boolean
End Class

Namespace docObj
    ''' <summary>An insert of the placement: the program's insert, its base depth p and its step choice.</summary>
    Public Class Insert
        Inherits Global.BrariRex.Insert
        Public Property p As Double
            Get
                Return InsertDepth
            End Get
            Set(value As Double)
                InsertDepth = value
            End Set
        End Property
        Public Property SaltoParallel As Boolean
        Public Property DistanceToLast As Double
    End Class

    ''' <summary>The insert under the foot, with the shoe measures it was placed in.</summary>
    Public Class Foot
        Inherits Insert
        Public Property ShoeWidth As Double
        Public Property ShoeLength As Double
        Public Property ShoeHeel As Double
        Public Property MinimumDistance As Double
    End Class

    Public Class Bottom
        Inherits Global.BrariRex.Bottom
    End Class
End Namespace

Friend Module FormAndDepthCommandFunctions

    Friend Sub Logger(message As String)
        RhinoApp.WriteLine(message)
    End Sub

    ''' <summary>The first line of the plug-in (its flattened ball line).</summary>
    Friend Function GetFirstLine(p As BrariRexPlugIn) As Line
        Return p.FlattenedBallLine
    End Function

    ''' <summary>A new foot insert, a copy of the active insert.</summary>
    Friend Function CreateFoot(p As BrariRexPlugIn) As docObj.Foot
        Dim foot As New docObj.Foot()
        foot.Create(p.InsertActive)
        Return foot
    End Function

    Friend Function GetLastChoiceOnSalto(insert As docObj.Insert) As Boolean
        Return insert.SaltoParallel
    End Function

    ''' <summary>The distance within which the foot counts as touching: the document's tolerance.</summary>
    Friend Function GetCheckDistance() As Double
        Return RhinoDoc.ActiveDoc.ModelAbsoluteTolerance
    End Function

    ''' <summary>Asks where the foot goes, moves its insert there and keeps the shoe measures; it is the panel's last insert.</summary>
    Friend Function InsertFootStepsDlg(p As BrariRexPlugIn, foot As docObj.Foot, index As Integer, saltoParallel As Boolean, width As Double, length As Double, heel As Double, minimumDistance As Double) As docObj.Foot
        Dim position As Point3d
        If RhinoGet.GetPoint("Foot position", False, position) = Result.Success AndAlso foot.InsertTop IsNot Nothing Then
            foot.InsertTop.Transform(Transform.Translation(position - foot.InsertTop.GetBoundingBox(True).Min))
        End If
        foot.SaltoParallel = saltoParallel
        foot.ShoeWidth = width
        foot.ShoeLength = length
        foot.ShoeHeel = heel
        foot.MinimumDistance = minimumDistance
        p.m_UserControl.lastInsert = foot
        Return foot
    End Function

    ''' <summary>Whether the foot's insert lies within the last's body.</summary>
    Friend Function FootInsideShoe(p As BrariRexPlugIn, foot As docObj.Foot, index As Integer) As Boolean
        If p.LastActive.BL Is Nothing OrElse foot.InsertTop Is Nothing Then Return False
        Return p.LastActive.BL.GetBoundingBox(True).Contains(foot.InsertTop.GetBoundingBox(True))
    End Function

    ''' <summary>Sets the foot's insert down on the ground plane.</summary>
    Friend Sub ProjectFootOntoGround(p As BrariRexPlugIn, foot As docObj.Insert)
        If foot.InsertTop Is Nothing Then Return
        foot.InsertTop.Transform(Transform.Translation(0, 0, -foot.InsertTop.GetBoundingBox(True).Min.Z))
    End Sub

    ''' <summary>The slider shows the foot insert's depth.</summary>
    Friend Sub correctSliderPosition(p As BrariRexPlugIn, foot As docObj.Insert)
        p.TrackBarClippingPlaneValue = foot.InsertDepth
    End Sub

    Friend Function GetLastInsertInRhino(p As BrariRexPlugIn) As docObj.Insert
        Return p.m_UserControl.lastInsert
    End Function

    Friend Function GetLastFootInRhino(p As BrariRexPlugIn) As docObj.Foot
        Return p.m_UserControl.lastFoot
    End Function

    Friend Sub GetLastDistanceToLast(insert As docObj.Insert)
        insert.DistanceToLast = Math.Abs(BrariRexPlugIn.Instance.LastActive.InsertDepth - insert.InsertDepth)
    End Sub

    Friend Sub SetAttributesOnFootBottom(insert As docObj.Insert)
        If insert Is Nothing Then Return
        insert.IncludeInsert = True
    End Sub

    ''' <summary>The foot insert takes the last's depths at heel and toe, which set its length and tilt.</summary>
    Friend Sub AdjustLengthAndOrientation(p As BrariRexPlugIn, foot As docObj.Insert, index As Integer)
        foot.InsertDepthAtHeel = p.LastActive.InsertDepthAtHeel
        foot.InsertDepthAtToe = p.LastActive.InsertDepthAtToe
    End Sub

    Friend Sub MoveLast(p As BrariRexPlugIn)
        If p.m_UserControl.lastFoot IsNot Nothing Then ProjectFootOntoGround(p, p.m_UserControl.lastFoot)
    End Sub

    ''' <summary>A copy of the active bottom.</summary>
    Friend Function GetBottomInjection(p As BrariRexPlugIn) As docObj.Bottom
        Dim bottom As New docObj.Bottom()
        bottom.Create(p.BottomActive)
        Return bottom
    End Function

    Friend Function GetBottomToJint(p As BrariRexPlugIn) As docObj.Bottom
        Return GetBottomInjection(p)
    End Function

    Friend Function PutModel() As ModelData
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        Return New ModelData With {.Last = p.LastActive, .Insert = p.InsertActive, .Bottom = p.BottomActive, .Foot = p.ForefootActive}
    End Function

    ''' <summary>The shoe's width, length and heel are the last's ball width, length and heel height.</summary>
    Friend Sub GetShoePositionAdjustments(panel As BrariRexPanel)
        Dim lastModel As Last = BrariRexPlugIn.Instance.LastActive
        panel.widthSchuh = lastModel.BallWidthPerp
        panel.lenghtSchuh = lastModel.Length
        panel.heelschuh = lastModel.HeelHeight
    End Sub

    ''' <summary>The default morph targets, as NewMorphScriptable writes them: the last on, the component off.</summary>
    Friend Sub GetDefaultMorphStrategy()
        Dim settings As DocumentSettings = BrariRexPlugIn.Instance.CurrentDocumentSettings
        settings.MorphLast = True
        settings.MorphComponent = False
    End Sub

    Friend Sub GetInsertHeight(panel As BrariRexPanel)
        panel.insertHeight = BrariRexPlugIn.Instance.InsertActive.InsertDepth
    End Sub

    Friend Sub SetDebugInsertHeight(p As BrariRexPlugIn, panel As BrariRexPanel, insert As docObj.Insert)
        insert.InsertDepth = panel.insertHeight
    End Sub

    ''' <summary>Adds the foot insert's top to the document; whether it was added.</summary>
    Friend Function AddBowlFootToTree(bottom As docObj.Bottom, insert As docObj.Insert) As Boolean
        If insert.InsertTop Is Nothing Then Return False
        Return RhinoDoc.ActiveDoc.Objects.AddBrep(insert.InsertTop) <> Guid.Empty
    End Function

    Friend Function GetInsertTypeDefault(p As BrariRexPlugIn) As Integer
        Return p.InsertActive.MetatarsalPadBarType
    End Function

    ''' <summary>An attribute of an insert type is a bit of its number.</summary>
    Friend Function GetInsertAttributeDefault(p As BrariRexPlugIn, insertType As Integer, attribute As Integer) As Integer
        Return insertType And attribute
    End Function

    Friend Function GetLastDepth() As Double
        Return BrariRexPlugIn.Instance.LastActive.InsertDepth
    End Function

    ''' <summary>The depth left between the last's insert depth and the foot's.</summary>
    Friend Function FindUpperLimitAbsoluteDepth(p As BrariRexPlugIn, foot As docObj.Foot) As Double
        If foot Is Nothing Then Return p.LastActive.InsertDepth
        Return p.LastActive.InsertDepth - foot.InsertDepth
    End Function

    Friend Function Get_Data_Latest_Build() As LatestBuildData
        Return New LatestBuildData With {.isLatestBuild = BrariRexPlugIn.Instance.IsInitialized}
    End Function

    ''' <summary>The insert's base depth, up to the limit.</summary>
    Friend Function FindAdequateDepth(p As BrariRexPlugIn, insert As docObj.Insert, upperLimit As Double) As Double
        Return Math.Min(insert.p, upperLimit)
    End Function

    Friend Sub AddDepthForInsert(p As BrariRexPlugIn, insert As docObj.Insert, line As Line, foot As docObj.Foot, depth As Double)
        insert.p = depth
    End Sub

    Friend Sub PutFoot(foot As docObj.Foot)
        BrariRexPlugIn.Instance.m_UserControl.lastFoot = foot
    End Sub

    Friend Sub SetLastInsertDepth(p As BrariRexPlugIn, insert As docObj.Insert, depth As Double)
        p.LastActive.InsertDepth = depth
    End Sub

    ''' <summary>The active insert takes the depth; with the lateral step, at heel and toe too.</summary>
    Friend Sub ChangeInsertsWithFixedDepth(p As BrariRexPlugIn, insert As docObj.Insert, depth As Double, saltoLateral As Boolean)
        p.InsertActive.InsertDepth = depth
        If saltoLateral Then
            p.InsertActive.InsertDepthAtHeel = depth
            p.InsertActive.InsertDepthAtToe = depth
        End If
    End Sub

End Module

End Namespace
