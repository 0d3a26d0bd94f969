' The globals and functions that the fit commands of Commands.vb (AdjustCSPlanePositions,
' AdjustFitCustomization, AdjustOrthoticToBlank, CopyObjectToMultiplePoints) call unqualified and
' that no file declares (DESIGN.md "Members that exist nowhere"). The parts they fetch by foot are
' the plug-in's active ones (one foot is in session); the settings they read by key are the
' plug-in's persistent settings; whether commands may start is the licence check.
Imports System.Drawing
Imports Rhino
Imports Rhino.Geometry

Namespace BrariRex
    Friend Module FitCommands
        ' The foot in session, the slider step and colour, the answer key, the fit-rate limit, the
        ' message text and the last's scale as the commands set and read them.
        Friend Property siFoot As Integer
        Friend Property mmPerTick As Double
        Friend Property ParameterMaskColor As Color
        Friend Property BrariRex_UseEnterKeyToSubmitAnswer As Boolean
        Friend Property gblnLimitFitRateChange As Boolean
        Friend Property myMessageBoxText As String
        Friend Property lastScaleX As Double = 1
        Friend Property lastScaleY As Double = 1
        ' The fit correction chosen in the loop, and the transform it gives.
        Friend Property tmpmyFitTransFormCorFactor As Integer
        Friend Property tmpmyFitTransForm As Transform = Transform.Identity

        ''' <summary>Commands may start when the licence is valid; otherwise the refusal is shown.</summary>
        Friend Function Test_if_commands_can_be_started_NEW() As Boolean
            Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
            If p.CheckLicense() Then Return True
            p.Preview()
            Return False
        End Function

        Friend Function CurrentPCADSettings(doc As RhinoDoc) As DocumentSettings
            Return BrariRexPlugIn.Instance.CurrentDocumentSettings
        End Function

        ''' <summary>Fit data exists when the last and the insert it is fitted to are both there.</summary>
        Friend Function FitsExist() As Integer
            Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
            Return If(p.LastActive IsNot Nothing AndAlso p.InsertActive IsNot Nothing, 1, 0)
        End Function

        Friend Function GetHardCodedSettingsBoolean(key As String) As Boolean
            Return BrariRexPlugIn.Instance.Settings.GetBool(key, False)
        End Function
        Friend Function GetHardCodedSettingsDouble(key As String) As Double
            Return BrariRexPlugIn.Instance.Settings.GetDouble(key, 0)
        End Function
        Friend Function GetHardCodedSettingsInteger(key As String) As Integer
            Return BrariRexPlugIn.Instance.Settings.GetInteger(key, 0)
        End Function
        Friend Function GetHardCodedSettingsColor(key As String) As Color
            Return BrariRexPlugIn.Instance.Settings.GetColor(key, Color.Empty)
        End Function

        ' The last's measures the fit reads.
        Friend Function GetFootLength(l As Last) As Double
            Return l.Length
        End Function
        Friend Function ReturnLastHeight(l As Last) As Double
            Return l.HeelHeight
        End Function
        Friend Function ReturnLastHeel(l As Last) As Double
            Return l.HeelSeatLength
        End Function
        ''' <summary>The forefoot's length: the part of the last in front of its toe plane position.</summary>
        Friend Function ReturnLastForefoot(l As Last) As Double
            Return l.Length * l.ToePlanePositionPercentage / 100
        End Function
        Friend Function ReturnLastWidth(l As Last) As Double
            Return l.BallWidth
        End Function
        Friend Function ReturnLastWidthAdjusted(l As Last) As Double
            Return l.OverallBallWidth
        End Function

        ''' <summary>The insert's height at a fraction of its length from its back, rounded to the given decimals.</summary>
        Friend Function ReturnHeightAtStepHeight(insert As Insert, fraction As Double, decimals As Integer) As Double
            Dim box As BoundingBox = If(insert.InsertTop, insert.InsertBody).GetBoundingBox(True)
            Return Math.Round(insert.HeightAtPos(box.Min.X + fraction * (box.Max.X - box.Min.X)), decimals)
        End Function

        ''' <summary>
        ''' The fit correction for the foot's length: a percent of one slider step, stretching the
        ''' blank and the insert along their length.
        ''' </summary>
        Friend Sub calculateTmpmyFitTransFormCorFactor(corFactor As Integer)
            tmpmyFitTransFormCorFactor = corFactor
            tmpmyFitTransForm = Transform.Scale(Plane.WorldXY, 1 + corFactor / 100 * mmPerTick / 100, 1, 1)
        End Sub

        Friend Sub ApplyTmpmyFitTransform(blank As Last, insert As Insert)
            If blank.BL IsNot Nothing Then blank.BL.Transform(tmpmyFitTransForm)
            If insert.InsertBody IsNot Nothing Then insert.InsertBody.Transform(tmpmyFitTransForm)
        End Sub

        ''' <summary>Moves the bottom's body by the offset along its plane's normal and marks bottom and last positioned.</summary>
        Friend Sub AdjustPosition(plane As Plane, offset As Double, bottom As Bottom, last As Last)
            If bottom.BodyMain IsNot Nothing Then bottom.BodyMain.Translate(offset * plane.Normal)
            bottom.Positioned = True
            last.Positioned = True
        End Sub

        ''' <summary>Nothing in the insert is checked but that it has a body to fit.</summary>
        Friend Function TestCSInstance(insert As Insert) As Boolean
            Return insert IsNot Nothing AndAlso insert.InsertBody IsNot Nothing
        End Function
        ''' <summary>Keeps a default value of a variant slot in the plug-in's settings, under its name and slot.</summary>
        Friend Sub setDefaultVariantSlot(name As String, value As Double, slot As Integer)
            BrariRexPlugIn.Instance.Settings.SetDouble(name & "." & slot.ToString(Globalization.CultureInfo.InvariantCulture), value)
        End Sub
    End Module
End Namespace
