' Cuts a slot into the current last and puts the cut shape back into the document in place of the
' old object. The slot is a cylinder and a box placed from the last's base point, length and
' width. They are subtracted one after the other from the last's brep. License and document-lock
' checks run first, and any failed boolean stops the command before the last or the document is
' changed.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Namespace BrariRex
<System.Runtime.InteropServices.Guid("8a681fd7-a61e-4f67-bd47-7ebecdc5bf3c")>
Public Class AddThongSlot
    Inherits Command

    Public Sub New()
        _instance = Me
    End Sub

    Private Shared _instance As AddThongSlot
    Public Shared ReadOnly Property Instance() As AddThongSlot
        Get
            Return _instance
        End Get
    End Property

    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(17240)
        End Get
    End Property

    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
        ' A zero license result starts key activation and ends the command as a failure.
        If BrariRexPlugIn.Instance.CheckLicense = 0 Then
            BrariRexPlugIn.Instance.KeyActivate()
            Return Result.Failure
        End If
        ' Clears the plugin's busy state and re-enables the parent of the plugin's user control
        ' before the lock check, so the panel is usable even when the command stops there.
        BrariRexPlugIn.Instance.SetBusy(False)
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = True
        Dim isLocked As Boolean = BrariRexPlugIn.Instance.DocumentSettings.IsLocked
        If isLocked Then
            MsgBox(StringTable.GetString(17057), MsgBoxStyle.OkOnly, Nothing)
            Return Result.Failure
        End If

        Dim shoeLast As Last = BrariRexPlugIn.Instance.Last
        ' Each default here is scaled from the last's length or width and then passed to
        ' GetParameter under its string-table key.
        Dim slotRadi As Double = shoeLast.Length * DataTables.GetDouble(15)
        BrariRexPlugIn.GetParameter(StringTable.GetString(23511), False, slotRadi)
        Dim offsetY As Double = shoeLast.Width * DataTables.GetDouble(8)
        BrariRexPlugIn.GetParameter(StringTable.GetString(23270), False, offsetY)
        Dim offsetX As Double = shoeLast.Length * DataTables.GetDouble(50)
        BrariRexPlugIn.GetParameter(StringTable.GetString(23544), False, offsetX)
        ' The slot centre sits offsetX along X from the base point and offsetY in the minus Y
        ' direction, at a fixed table height.
        Dim slotX As Double = shoeLast.BasePoint.X + offsetX
        Dim slotCer As Point3d = New Point3d(slotX, shoeLast.BasePoint.Y - offsetY, DataTables.GetDouble(51))

        Dim cir As Circle = New Circle(slotCer, slotRadi / DataTables.GetDouble(1))
        Dim slotCyli As Cylinder = New Cylinder(cir, DataTables.GetDouble(20))

        ' The box is built around the world origin with a Y half-width equal to the cylinder
        ' radius, and then moved by the same vector as the cylinder centre. This lines the box up
        ' with the cylinder.
        Dim slotBox As Box = New Box(Plane.WorldXY, New Interval(DataTables.GetDouble(13), DataTables.GetDouble(52)), New Interval(-slotRadi / DataTables.GetDouble(1), slotRadi / DataTables.GetDouble(1)), New Interval(DataTables.GetDouble(13), DataTables.GetDouble(20)))
        Dim tfm As Transform = Transform.Translation(slotCer - Point3d.Origin)
        slotBox.Transform(tfm)

        ' The cylinder is subtracted first and the box is cut from the first piece of that result.
        ' A null or empty result at either step returns Failure and leaves the last untouched.
        Dim cylCut As Brep() = Brep.CreateBooleanDifference(shoeLast.Brep, slotCyli.ToBrep(True, True), DataTables.GetDouble(16))
        If cylCut Is Nothing OrElse cylCut.Length = 0 Then Return Result.Failure
        Dim boxCut As Brep() = Brep.CreateBooleanDifference(cylCut(0), slotBox.ToBrep(), DataTables.GetDouble(16))
        If boxCut Is Nothing OrElse boxCut.Length = 0 Then Return Result.Failure
        shoeLast.Brep = boxCut(0)

        ' The old object is deleted and the new brep is added, and its new id is stored on the
        ' last so later commands work on the cut shape.
        doc.Objects.Delete(shoeLast.ObjectId, True)
        shoeLast.ObjectId = doc.Objects.AddBrep(shoeLast.Brep, CType(BrariRexPlugIn.Instance.DocumentSettings.Attributes, ObjectAttributes))
        doc.Views.Redraw()

        Return Result.Success
    End Function
End Class


End Namespace
