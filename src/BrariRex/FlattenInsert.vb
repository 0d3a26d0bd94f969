' Adds flattened geometry for the current last to the document. After the readiness, text, busy
' and document checks, it applies plug-in settings to the document and refreshes the views. A text
' comparison on the last then chooses between two shapes: one straight line as long as a model
' curve, or an offset curve plus a straight base line of equal length. The new objects are named
' from the string table and passed to ObjectAddOperator.Select, with a prompt written before the
' selection. The views are refreshed again and redrawn at the end.
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino

Namespace BrariRex
''' <summary>
''' Adds a flattened copy of the insert outline to the document, names it, runs a script and
''' removes it again. Depending on the last, this is either a single line or an offset curve plus a
''' base line.
''' </summary>
<System.Runtime.InteropServices.Guid("8f377f47-1584-49bc-b4a8-8d09df453166")> _
<CommandStyle(Style.ScriptRunner)> _
Public Class FlattenInsert
  Inherits Command
  Private Shared _instance As FlattenInsert
  Public Sub New()
    _instance = Me
  End Sub

  Public Shared ReadOnly Property Instance() As FlattenInsert
    Get
      Return _instance
    End Get
  End Property

  Public Overrides ReadOnly Property EnglishName() As String
    Get
      Return StringTable.GetString(2927)
    End Get
  End Property

  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
    If If(SingletonHolder471.IsReady(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
      SingletonHolder472.Prepare(SingletonHolder455.GetPlugIn())
      Return Result.Failure
    End If

    If SingletonHolder574.CompareText(SingletonHolder573.GetText(SingletonHolder455.GetPlugIn()), StringTable.GetString(2722), IntTable.GetInt(0) <> 0) <> IntTable.GetInt(0) Then
      Return Result.Success
    End If

    SingletonHolder473.SetState(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
    SingletonHolder475.SetEnabled(SingletonHolder474.GetControl(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
    Dim isBusy As Boolean = SingletonHolder477.IsBusy(SingletonHolder476.GetFlagSource(SingletonHolder455.GetPlugIn()))
    If isBusy Then
      ' This failure message and the document one below share the same caption string.
      SingletonHolder478.ShowMessage(StringTable.GetString(712), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(527))
      Return Result.Failure
    End If

    ' This command relies on a single DocumentChecker instead of the three document checks used by
    ' the export commands.
    If If(DocumentChecker.Check(doc), 1, 0) = IntTable.GetInt(0) Then
      SingletonHolder478.ShowMessage(StringTable.GetString(539), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(527))
      Return Result.Failure
    End If

    ' Settings and the plug-in flag are applied before the first refresh, so that refresh runs
    ' with them in place.
    SingletonHolder529.Apply(SingletonHolder455.GetPlugIn(), doc)
    SingletonHolder534.SetFlag(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
    DisplayRefresher.Refresh(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)
    ' The branch depends on comparing the text that ObjectLengthReader returns for the last with a
    ' fixed string, with the result matched against a table value.
    Dim isOutline As Boolean = SingletonHolder574.CompareText(ObjectLengthReader.Read(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())), StringTable.GetString(601), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0)

    If isOutline Then
      ' The line starts at the point read from the model's curve and takes that curve's length, so
      ' the straight copy keeps the curve's length.
      Dim flatLine As Line = New Line(PointReader.Read(CurveReader2.Read(SingletonHolder457.GetModel(SingletonHolder455.GetPlugIn()))), DefaultPlaneFactory.Create(), CurveLengthCalculator.GetLength(CurveReader2.Read(SingletonHolder457.GetModel(SingletonHolder455.GetPlugIn()))))
      Dim lineAttributes As ObjectAttributes = New ObjectAttributes()
      AttributeNameSetter.SetName(lineAttributes, StringTable.GetString(28))
      Dim lineId As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter2.ToCurve(flatLine), lineAttributes)
      CommandPrompt2.Write(StringTable.GetString(417), IntTable.GetInt(0) <> 0)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), lineId, IntTable.GetInt(2) <> 0)
    Else
      ' The source curve is built from the last and offset with table-supplied arguments. Its
      ' length is reused for the base line below.
      Dim flatCurve As NurbsCurve = CurveOffsetter.Offset(CurveFactory.Create(CurveSourceFinder.Find(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())), CurveOptionFactory.Create()), IntTable.GetInt(19), IntTable.GetInt(1), IntTable.GetInt(0) <> 0)
      Dim curveAttributes As ObjectAttributes = New ObjectAttributes()
      AttributeNameSetter.SetName(curveAttributes, StringTable.GetString(7972))
      Dim curveId As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), flatCurve, curveAttributes)
      Dim startPoint As Point3d = PointReader.Read(flatCurve)
      Dim startX As Double = PointXReader2.GetX(startPoint)
      startPoint = PointReader.Read(flatCurve)
      ' The base line starts at the X and Y of the offset curve's point, takes its Z from the
      ' table, and has the same length as the curve.
      Dim baseLine As Line = New Line(New Point3d(startX, PointYReader2.GetY(startPoint), IntTable.GetDouble(13)), DefaultPlaneFactory.Create(), CurveLengthCalculator.GetLength(flatCurve))
      ' The same attributes object is renamed and reused after the curve has been added, so the
      ' line is given the line name.
      AttributeNameSetter.SetName(curveAttributes, StringTable.GetString(28))
      Dim lineId As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter2.ToCurve(baseLine), curveAttributes)
      CommandPrompt2.Write(StringTable.GetString(103), IntTable.GetInt(0) <> 0)
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), lineId, IntTable.GetInt(2) <> 0)
      ' Both the base line and the offset curve are removed again.
      ObjectAddOperator.Select(DocumentAccess2.GetObjects(doc), curveId, IntTable.GetInt(2) <> 0)
    End If

    ' The views are refreshed with the opposite flag from the earlier call and then redrawn, after
    ' the result has been taken from the table.
    DisplayRefresher.Refresh(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
    Dim commandResult As Result = CType(IntTable.GetInt(0), Result)
    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
    Return commandResult
  End Function
End Class
End Namespace
