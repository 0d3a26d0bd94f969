' Defines a Rhino command that asks the user to pick one document object, builds a deformed mesh
' from a base geometry and twenty-seven fixed control points, and hands that mesh, the picked
' object's id and a reordered array of the same points to a morphing routine. The base geometry
' and several part and settings objects are fetched through holder lookups that all take the key
' from SingletonHolder455.GetValue(). The prompts, messages, coordinates and array indices come
' from StringTable or NumericConstants lookups, so editing those tables changes what the command
' does. The document is saved only after the morph reports success.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input

<System.Runtime.InteropServices.Guid("1cca23b9-bfef-4897-b2bf-483c254ea3ea")>
<Rhino.Commands.CommandStyle(Rhino.Commands.Style.DoNotRepeat)>
Public Class Testing
    Inherits Command

    ''' <summary>
    ''' Holds the most recently constructed instance and stays Nothing until the constructor has run
    ''' at least once.
    ''' </summary>
    Private Shared _instance As Testing
    Public Shared ReadOnly Property TheCommand As Testing
        Get
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' Registers this object as the shared instance, so TheCommand returns whichever Testing was
    ''' created last.
    ''' </summary>
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The command name as it appears on the Rhino command line.</summary>
    Public Overrides ReadOnly Property EnglishName As String
        Get
            ' Rhino matches typed command names against this value, so the StringTable entry has
            ' to stay stable for the command to be found by the same name.
            Return StringTable.GetString(63494)
        End Get
    End Property

    ''' <summary>
    ''' Runs the whole command in order: fetch the shared parts, get one object from the user, build
    ''' the deformed mesh, apply the morph, and save only if the morph succeeds.
    ''' </summary>
    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Rhino.Commands.Result

        ' geom is the base geometry passed into EulerPoly below, and each lookup here calls
        ' SingletonHolder455.GetValue() for its key.
        Dim geom As Last = SingletonHolder456.GetLast(SingletonHolder455.GetValue())
        Dim insertPart As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetValue())
        Dim bottomPart As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetValue())
        Dim footPart As Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetValue())
        Dim docSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetValue())

        Dim rc As Rhino.Commands.Result
        Dim morphObj As Rhino.DocObjects.ObjRef = Nothing
        ' The second argument is GetOneObject's acceptNothing flag, set when
        ' NumericConstants.GetInt(0) is nonzero; the filter admits any object type and the choice
        ' comes back through morphObj.
        rc = RhinoGet.GetOneObject(StringTable.GetString(62182), NumericConstants.GetInt(0) <> 0, Rhino.DocObjects.ObjectType.AnyObject, morphObj)

        ' With acceptNothing in effect the call can report Success yet leave morphObj Nothing, so
        ' both outcomes are checked before morphObj is dereferenced; for a cancelled or failed
        ' pick, failing depends on the low byte of NumericConstants.GetInt(2).
        Dim failed As Boolean
        If rc <> Rhino.Commands.Result.Success Then
            failed = (NumericConstants.GetInt(2) And &HFF) <> 0
        Else
            failed = morphObj Is Nothing
        End If
        If failed Then
            Rhino.RhinoApp.WriteLine(StringTable.GetString(62170))
            ' The returned result is NumericConstants.GetInt(2) cast to Result, the same entry
            ' that drives the failed flag above.
            Return CType(NumericConstants.GetInt(2), Rhino.Commands.Result)
        End If

        ' Only the Guid is passed on to applyMorph, not the ObjRef itself.
        Dim morphObjRef As Guid = morphObj.ObjectId
        ' The control points read consecutive GetDouble entries from 757 to 835, except that
        ' point2, point5 and point6 all take entry 760 as their X coordinate, so editing that
        ' entry moves all three.
        Dim point1 As New Point3d(NumericConstants.GetDouble(757), NumericConstants.GetDouble(758), NumericConstants.GetDouble(759))
        Dim point2 As New Point3d(NumericConstants.GetDouble(760), NumericConstants.GetDouble(761), NumericConstants.GetDouble(762))
        Dim point3 As New Point3d(NumericConstants.GetDouble(763), NumericConstants.GetDouble(764), NumericConstants.GetDouble(765))
        Dim point4 As New Point3d(NumericConstants.GetDouble(766), NumericConstants.GetDouble(767), NumericConstants.GetDouble(768))
        Dim point5 As New Point3d(NumericConstants.GetDouble(760), NumericConstants.GetDouble(769), NumericConstants.GetDouble(770))
        Dim point6 As New Point3d(NumericConstants.GetDouble(760), NumericConstants.GetDouble(771), NumericConstants.GetDouble(772))
        Dim point7 As New Point3d(NumericConstants.GetDouble(773), NumericConstants.GetDouble(774), NumericConstants.GetDouble(775))
        Dim point8 As New Point3d(NumericConstants.GetDouble(776), NumericConstants.GetDouble(777), NumericConstants.GetDouble(778))
        Dim point9 As New Point3d(NumericConstants.GetDouble(779), NumericConstants.GetDouble(780), NumericConstants.GetDouble(781))
        Dim point10 As New Point3d(NumericConstants.GetDouble(782), NumericConstants.GetDouble(783), NumericConstants.GetDouble(784))
        Dim point11 As New Point3d(NumericConstants.GetDouble(785), NumericConstants.GetDouble(786), NumericConstants.GetDouble(787))
        Dim point12 As New Point3d(NumericConstants.GetDouble(788), NumericConstants.GetDouble(789), NumericConstants.GetDouble(790))
        Dim point13 As New Point3d(NumericConstants.GetDouble(791), NumericConstants.GetDouble(792), NumericConstants.GetDouble(793))
        Dim point14 As New Point3d(NumericConstants.GetDouble(794), NumericConstants.GetDouble(795), NumericConstants.GetDouble(796))
        Dim point15 As New Point3d(NumericConstants.GetDouble(797), NumericConstants.GetDouble(798), NumericConstants.GetDouble(799))
        Dim point16 As New Point3d(NumericConstants.GetDouble(800), NumericConstants.GetDouble(801), NumericConstants.GetDouble(802))
        Dim point17 As New Point3d(NumericConstants.GetDouble(803), NumericConstants.GetDouble(804), NumericConstants.GetDouble(805))
        Dim point18 As New Point3d(NumericConstants.GetDouble(806), NumericConstants.GetDouble(807), NumericConstants.GetDouble(808))
        Dim point19 As New Point3d(NumericConstants.GetDouble(809), NumericConstants.GetDouble(810), NumericConstants.GetDouble(811))
        Dim point20 As New Point3d(NumericConstants.GetDouble(812), NumericConstants.GetDouble(813), NumericConstants.GetDouble(814))
        Dim point21 As New Point3d(NumericConstants.GetDouble(815), NumericConstants.GetDouble(816), NumericConstants.GetDouble(817))
        Dim point22 As New Point3d(NumericConstants.GetDouble(818), NumericConstants.GetDouble(819), NumericConstants.GetDouble(820))
        Dim point23 As New Point3d(NumericConstants.GetDouble(821), NumericConstants.GetDouble(822), NumericConstants.GetDouble(823))
        Dim point24 As New Point3d(NumericConstants.GetDouble(824), NumericConstants.GetDouble(825), NumericConstants.GetDouble(826))
        Dim point25 As New Point3d(NumericConstants.GetDouble(827), NumericConstants.GetDouble(828), NumericConstants.GetDouble(829))
        Dim point26 As New Point3d(NumericConstants.GetDouble(830), NumericConstants.GetDouble(831), NumericConstants.GetDouble(832))
        Dim point27 As New Point3d(NumericConstants.GetDouble(833), NumericConstants.GetDouble(834), NumericConstants.GetDouble(835))

        ' EulerPoly receives geom and the points in natural order, point1 through point27, and
        ' returns the Mesh later handed to applyMorph.
        Dim deformedMesh As Mesh = SingletonHolder453.EulerPoly(geom, _
            point1, point2, point3, point4, point5, point6, point7, point8, point9, _
            point10, point11, point12, point13, point14, point15, point16, point17, point18, _
            point19, point20, point21, point22, point23, point24, point25, point26, point27)

        ' VB array bounds are inclusive, so subtracting one gives exactly
        ' NumericConstants.GetInt(43) elements; if that entry were 5, the indices would run 0 to
        ' 4, and any slot not assigned below keeps the default Point3d value.
        Dim args As Point3d() = New Point3d(NumericConstants.GetInt(43) - 1) {}
        ' Each point lands in the slot named by a GetInt lookup rather than in sequence, so args
        ' is ordered differently from the EulerPoly call; every looked-up index must be below the
        ' array length, or the assignment throws IndexOutOfRangeException.
        args(NumericConstants.GetInt(0)) = point1
        args(NumericConstants.GetInt(2)) = point2
        args(NumericConstants.GetInt(4)) = point3
        args(NumericConstants.GetInt(1)) = point4
        args(NumericConstants.GetInt(5)) = point5
        args(NumericConstants.GetInt(6)) = point6
        args(NumericConstants.GetInt(7)) = point7
        args(NumericConstants.GetInt(14)) = point8
        args(NumericConstants.GetInt(9)) = point9
        args(NumericConstants.GetInt(23)) = point10
        args(NumericConstants.GetInt(11)) = point11
        args(NumericConstants.GetInt(24)) = point12
        args(NumericConstants.GetInt(8)) = point13
        args(NumericConstants.GetInt(25)) = point14
        args(NumericConstants.GetInt(26)) = point15
        args(NumericConstants.GetInt(10)) = point16
        args(NumericConstants.GetInt(13)) = point17
        args(NumericConstants.GetInt(27)) = point18
        args(NumericConstants.GetInt(28)) = point19
        args(NumericConstants.GetInt(29)) = point20
        args(NumericConstants.GetInt(16)) = point21
        args(NumericConstants.GetInt(30)) = point22
        args(NumericConstants.GetInt(31)) = point23
        args(NumericConstants.GetInt(32)) = point24
        args(NumericConstants.GetInt(12)) = point25
        args(NumericConstants.GetInt(41)) = point26
        args(NumericConstants.GetInt(42)) = point27

        ' applyMorph receives the document, the deformed mesh, the picked object's id and the
        ' reordered points; a False result ends the command with Failure before anything is saved.
        Dim Success = SingletonHolder454.applyMorph(doc, deformedMesh, morphObjRef, args)
        If Not Success Then
            Return Rhino.Commands.Result.Failure
        End If

        ' Reached only on the success path, so the document is written after the morph has been
        ' applied.
        ViewRefresher2.SaveDoc(doc)

        Return Rhino.Commands.Result.Success
    End Function

    ''' <summary>
    ''' A plain data class with four auto-properties and no behavior of its own in this file.
    ''' </summary>
    Public Class User
        Public Property name As String
        Public Property age As Integer
        Public Property isMember As Boolean
        Public Property balance As Double
    End Class
End Class
