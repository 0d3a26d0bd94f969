' Builds a series of scaled copies of one picked Brep, one for each value of a stepped size X that
' runs from a start value toward an end value. Before anything is picked, the command checks the
' plugin's activation state and a stored setting, and leaves early if either check does not pass.
' It then reads ten numbers and a text prefix. On each pass it duplicates the Brep, derives three
' scale ratios from X, scales the copy about an anchor point, logs the ratios, adds the copy to
' the document, and sets the copy's layer and name from X. Two scripted-command passes follow,
' built from the prefix and X.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects

<System.Runtime.InteropServices.Guid("38138e02-64f7-43c8-a962-f23eb1270d13")>
<CommandStyle(Style.ScriptRunner)>
Public Class BatchGrade
    Inherits Command

    ''' <summary>
    ''' Holds the most recently constructed instance, which TheCommand returns; it stays Nothing
    ''' until the constructor has run.
    ''' </summary>
    Private Shared _instance As BatchGrade
    Public Shared ReadOnly Property TheCommand As BatchGrade
        Get
            Return _instance
        End Get
    End Property

    Public Sub New()
        _instance = Me
    End Sub

    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return StringTable.GetString(10067)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        ' These are filled in prompt order. The names do not match their roles: sx1 and sx1_2
        ' bound the range of X, Sx2_2 is the step, Sx2 is the reference X, Dx1, Dx1_2 and Dx2 are
        ' base dimensions, and Dx2_2, Dy and Dy_2 are the per-step increments.
        Dim sx1, sx1_2, Sx2, Sx2_2, Dx1, Dx1_2, Dx2, Dx2_2, Dy, Dy_2 As Double

        ' The activation result is mapped to 1 or 0 and compared with table integer 0. On a match,
        ' Activate is called and the command returns without picking anything.
        If If(SingletonHolder471.IsActivated(SingletonHolder455.GetPlugin()), 1, 0) = DataTables.GetInt(0) Then
            SingletonHolder472.Activate(SingletonHolder455.GetPlugin())
            Return CType(DataTables.GetInt(1), Result)
        Else
            SingletonHolder473.SetOption(SingletonHolder455.GetPlugin(), DataTables.GetInt(0) <> 0)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugin().m_UserControl), DataTables.GetInt(2) <> 0)
            ' An empty stored setting shows a message and ends the command before any picking.
            If SingletonHolder477.IsNullOrEmpty(SingletonHolder476.GetSetting(SingletonHolder455.GetPlugin())) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(9902), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(9859))
                Return CType(DataTables.GetInt(1), Result)
            End If
        End If

        Dim BrepID As Guid = ObjectPicker3.PickObject(doc, StringTable.GetString(9963), ObjectType.AnyObject)
        ' The picker returns an empty Guid when nothing is picked, which ends the command as
        ' Cancel. Geometry that is not a Brep ends it with the table result instead.
        If GuidComparer.AreEqual(BrepID, Guid.Empty) Then Return Result.Cancel
        Dim Grader As Brep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindById(DocumentAccess2.GetObjects(doc), BrepID)), Brep)
        If Grader Is Nothing Then Return CType(DataTables.GetInt(1), Result)

        ' All three coordinates come from the same table double. This point is the fixed point of
        ' every scale and is subtracted from the base dimensions below.
        Dim Anker As New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))

        Dim Domain As String = Nothing

        ' The prompts must succeed in this order. Any failure cancels the command and discards
        ' every value entered so far.
        If SingletonHolder459.GetNumber(StringTable.GetString(9970), DataTables.GetInt(0) <> 0, sx1) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(9946), DataTables.GetInt(0) <> 0, sx1_2) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(9795), DataTables.GetInt(0) <> 0, Sx2) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(9652), DataTables.GetInt(0) <> 0, Sx2_2) <> Result.Success Then Return Result.Cancel

        If SingletonHolder459.GetNumber(StringTable.GetString(9603), DataTables.GetInt(0) <> 0, Dx1) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(9625), DataTables.GetInt(0) <> 0, Dx1_2) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(15630), DataTables.GetInt(0) <> 0, Dx2) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(14169), DataTables.GetInt(0) <> 0, Dx2_2) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(13824), DataTables.GetInt(0) <> 0, Dy) <> Result.Success Then Return Result.Cancel
        If SingletonHolder459.GetNumber(StringTable.GetString(13848), DataTables.GetInt(0) <> 0, Dy_2) <> Result.Success Then Return Result.Cancel

        If TextInput.GetText(StringTable.GetString(13216), DataTables.GetInt(0) <> 0, Domain) <> Result.Success Then Return Result.Cancel

        Dim X As Double
        Dim Rx, Ry, Rz As Double
        Dim FromSize As Double = sx1
        Dim ToSize As Double = sx1_2
        Dim StepSize As Double = Sx2_2
        ' A step equal to the same table value used as the direction threshold is rejected here,
        ' before either loop runs.
        If StepSize = DataTables.GetDouble(13) Then Return CType(DataTables.GetInt(1), Result)
        Dim Ascending As Boolean = If(StepSize >= DataTables.GetDouble(13), 0, 1) = DataTables.GetInt(0)
        X = FromSize

        ' The loop condition follows the direction, stopping once X passes ToSize above or below.
        Do While If(Ascending, If(X <= ToSize, 0, 1) = DataTables.GetInt(0), If(X >= ToSize, 0, 1) = DataTables.GetInt(0))
            Dim NewBrep As Brep = TryCast(ShellHolder013.Duplicate(Grader), Brep)

            ' The offset counts steps from the reference. For example, with Sx2=10, Sx2_2=2 and
            ' X=14 the offset is 2, so if Dx1=100 and Dx2_2=5 then New_Dx1=110.
            Dim New_Dx1 As Double = Dx1 + (X - Sx2) / Sx2_2 * Dx2_2
            Dim New_Dx1_2 As Double = Dx1_2 + (X - Sx2) / Sx2_2 * Dy
            Dim New_Dx2 As Double = Dx2 + (X - Sx2) / Sx2_2 * Dy_2

            ' Each ratio compares the new dimension with the base dimension, both measured from
            ' the anchor coordinate. A base equal to that coordinate makes the Double division
            ' give Infinity or NaN rather than throw.
            Rx = (New_Dx1 - PointXReader2.GetX(Anker)) / (Dx1 - PointXReader2.GetX(Anker))
            Ry = (New_Dx1_2 - PointYReader2.GetY(Anker)) / (Dx1_2 - PointYReader2.GetY(Anker))
            Rz = (New_Dx2 - CoordinateZ.GetZ(Anker)) / (Dx2 - CoordinateZ.GetZ(Anker))

            Dim P0 As Point3d = Anker
            ' Each transform scales one plane axis by its ratio and sets the other two factors
            ' from table double 21.
            Dim PlaneOnX As New Plane(P0, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21)))

            Dim LineOnDx1 As Transform = PlaneFactory.Scale(PlaneOnX, Rx, DataTables.GetDouble(21), DataTables.GetDouble(21))
            Dim LineOnDx1_2 As Transform = PlaneFactory.Scale(PlaneOnX, DataTables.GetDouble(21), Ry, DataTables.GetDouble(21))
            Dim LineOnRx As Transform = PlaneFactory.Scale(PlaneOnX, DataTables.GetDouble(21), DataTables.GetDouble(21), Rz)

            ' Only the duplicate is transformed, so every pass starts again from the unchanged
            ' Grader.
            BrepEditor.ApplyTransform(NewBrep, LineOnDx1)
            BrepEditor.ApplyTransform(NewBrep, LineOnDx1_2)
            BrepEditor.ApplyTransform(NewBrep, LineOnRx)

            ' The slots are chosen by table indices, so the order of assignment here is not
            ' necessarily the order of the joined message.
            Dim LogParts(DataTables.GetInt(9) - 1) As String
            LogParts(DataTables.GetInt(0)) = StringTable.GetString(13190)
            LogParts(DataTables.GetInt(2)) = NumberFormatter.Format(X)
            LogParts(DataTables.GetInt(4)) = StringTable.GetString(13209)
            LogParts(DataTables.GetInt(1)) = NumberFormatter.Format(Rx)
            LogParts(DataTables.GetInt(5)) = StringTable.GetString(13100)
            LogParts(DataTables.GetInt(6)) = NumberFormatter.Format(Ry)
            LogParts(DataTables.GetInt(7)) = StringTable.GetString(13093)
            LogParts(DataTables.GetInt(14)) = NumberFormatter.Format(Rz)
            CommandLog.Write(StringJoiner.Join(LogParts), CommandLogSource.FromCommand(Me))

            Dim GuidID As Guid = BrepAdder.AddBrep(DocumentAccess2.GetObjects(doc), NewBrep)

            If GuidComparer.AreEqual(GuidID, Guid.Empty) Then CommandLog.Write(StringTable.GetString(13106), CommandLogSource.FromCommand(Me))

            Dim INFO As New ObjectAttributes()
            ' The layer is looked up by the formatted X, and the name is Domain followed by the
            ' formatted X, so each step's copy is tagged with its own value.
            AttributeSetter.SetLayerIndex(INFO, LayerLookup2.FindLayer(DocumentAccess3.GetLayers(doc), NumberFormatter.Format(X), DataTables.GetInt(2) <> 0))
            AttributeNameSetter.SetName(INFO, TextFormatter3.Concat(Domain, NumberFormatter.Format(X)))
            DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), GuidID, INFO, DataTables.GetInt(2) <> 0)

            ' Redrawing inside the loop shows each copy as soon as it is added.
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

            ' X grows by repeated addition, so floating-point rounding can leave the last value
            ' just past ToSize and skip that final step.
            X += StepSize
        Loop

        ' At this point X is the first value beyond the range, so this script text uses an X for
        ' which no copy was made.
        Dim TextParts(DataTables.GetInt(14) - 1) As String
        TextParts(DataTables.GetInt(0)) = StringTable.GetString(13057)
        TextParts(DataTables.GetInt(2)) = Domain
        TextParts(DataTables.GetInt(4)) = NumberFormatter.Format(X)
        TextParts(DataTables.GetInt(1)) = StringTable.GetString(13077)
        TextParts(DataTables.GetInt(5)) = Domain
        TextParts(DataTables.GetInt(6)) = NumberFormatter.Format(X)
        TextParts(DataTables.GetInt(7)) = StringTable.GetString(12970)
        CommandPrompt2.RunScript(StringJoiner.Join(TextParts), DataTables.GetInt(0) <> 0)

        Dim LabelFrom As Double = sx1
        Dim LabelTo As Double = sx1_2
        Dim LabelStep As Double = Sx2_2
        ' Range and direction are recomputed from the same inputs. The step check at the top has
        ' already ended the command for the rejected step value.
        Dim LabelAscending As Boolean = If(LabelStep >= DataTables.GetDouble(13), 0, 1) = DataTables.GetInt(0)
        X = LabelFrom

        Do While If(LabelAscending, If(X <= LabelTo, 0, 1) = DataTables.GetInt(0), If(X >= LabelTo, 0, 1) = DataTables.GetInt(0))
            ' This builds the same text as the script above, but for each in-range X, and runs it
            ' once per step.
            Dim TextCoorChange(DataTables.GetInt(14) - 1) As String
            TextCoorChange(DataTables.GetInt(0)) = StringTable.GetString(13057)
            TextCoorChange(DataTables.GetInt(2)) = Domain
            TextCoorChange(DataTables.GetInt(4)) = NumberFormatter.Format(X)
            TextCoorChange(DataTables.GetInt(1)) = StringTable.GetString(13077)
            TextCoorChange(DataTables.GetInt(5)) = Domain
            TextCoorChange(DataTables.GetInt(6)) = NumberFormatter.Format(X)
            TextCoorChange(DataTables.GetInt(7)) = StringTable.GetString(12970)
            CommandPrompt2.RunScript(StringJoiner.Join(TextCoorChange), DataTables.GetInt(0) <> 0)

            X += LabelStep
        Loop

        ' The final result is table integer 0 cast to Result.
        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class
