' Runs a Rhino command that moves user-picked grips and then selects the objects found for them.
' After state checks on the shared SingletonHolder455 instance, the user picks grips. Each grip is
' looked up in the document by id, the found object is recorded once in a dictionary keyed by that
' id, and the grip is moved to a point derived from its own location. The gathered objects are
' then selected, and a final call runs on a value taken from the document.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.ApplicationSettings

Namespace BrariRex
<System.Runtime.InteropServices.Guid("59fbf5e9-eb02-4b5d-a366-20ae08eed703")> _
Public Class MoveObjectGrips
    Inherits Command

    Private Shared _instance As MoveObjectGrips
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of the MoveObjectGrips command.</summary>
    Public Shared ReadOnly Property Instance() As MoveObjectGrips
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "moveobjectgrips"
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        ' Gate: when this check fails, SingletonHolder472 runs on the same shared instance and the
        ' command ends with a Result read from DataTables instead of going on.
        Dim lisoption As Boolean = SingletonHolder471.Check(SingletonHolder455.GetInstance())
        If lisoption = False Then
            SingletonHolder472.Run(SingletonHolder455.GetInstance())
            Return CType(DataTables.GetInt(1), Result)
        End If

        SingletonHolder473.SetState(SingletonHolder455.GetInstance(), False)
        SingletonHolder475.SetState(SingletonHolder474.GetValue(SingletonHolder455.GetInstance().m_UserControl), True)
        ' A true result stops the command with a message box before any picking happens.
        Dim lblocked As Boolean = SingletonHolder477.Check(SingletonHolder476.GetValue(SingletonHolder455.GetInstance()))
        If lblocked Then
            MsgBox(StringTable.GetString(6577), MsgBoxStyle.OkOnly)
            Return CType(DataTables.GetInt(1), Result)
        End If

        Dim rcref As ObjRef = Nothing
        Dim rcres As Result = Result.Failure

        rcres = ObjectPicker.Pick("Pick one move grip and one curve grip.", False, CType(DataTables.GetInt(9), ObjectType), rcref)

        Dim rcrefarr As ObjRef() = Nothing
        rcres = MultiObjectPicker.Pick("Select one or more grips BEFORE moving, to maintain relative positioins.", False, CType(DataTables.GetInt(61), ObjectType), rcrefarr)

        ' Only the second pick's result decides whether the command goes on, and on success
        ' rcrefarr holds the selection.
        If rcres <> Result.Success Then
            Return rcres
        End If

        Dim dictselgripguid_origRobj As Dictionary(Of Guid, RhinoObject) = DocumentObjects2.GetDictionary()

        ' Upper index of the selection, so an empty array gives -1 and the loop body never runs.
        Dim icntrefarr As Integer = rcrefarr.Length - 1
        Dim iiter As Integer = 0

        Do While iiter <= icntrefarr
            Dim pogo As GripObject = TryCast(GripWrapper.GetObject(rcrefarr(iiter)), GripObject)
            If pogo IsNot Nothing Then
                Dim guid_origPO As Guid = ObjectIdReader2.GetId(pogo)
                Dim origRO As RhinoObject = DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), ObjectIdReader2.GetId(pogo))

                If origRO IsNot Nothing Then
                    ' Grips that share an id add only one dictionary entry, so the matching object
                    ' is selected once below.
                    Dim hasitem As Boolean = DictionaryChecker.Contains(dictselgripguid_origRobj, guid_origPO)
                    If hasitem = False Then
                        DictionaryWriter.Add(dictselgripguid_origRobj, guid_origPO, origRO)
                    End If

                    Dim pt As Point3d = GripPointReader.GetPoint(pogo)
                    ' The point's Z value times a factor from DataTables is passed to
                    ' PointOffsetter before the grip is moved to pt.
                    PointOffsetter.SetValue(pt, CoordinateZ.GetValue(pt) * DataTables.GetDouble(53))
                    GripMover.Move(pogo, pt)
                End If
            End If

            iiter = iiter + 1
        Loop

        Dim enumdict As Dictionary(Of Guid, RhinoObject).Enumerator
        Try
            enumdict = ObjectEnumerator.GetEnumerator(dictselgripguid_origRobj)
            Do While EnumeratorMover.MoveNext(enumdict) = True
                Dim kvpair As KeyValuePair(Of Guid, RhinoObject) = EnumeratorCurrent.GetCurrent(enumdict)
                If EntryAccessor.GetValue(kvpair) IsNot Nothing Then
                    ObjectSelector.Select(DocumentAccess2.GetObjects(doc), EntryAccessor.GetValue(kvpair), True)
                End If
            Loop
        Finally
            ' Releases the dictionary enumerator even if selecting an object throws.
            enumdict.Dispose()
        End Try

        SingletonHolder572.Run(SingletonHolder531.GetValue(doc))

        Return Result.Success
    End Function


End Class
End Namespace
