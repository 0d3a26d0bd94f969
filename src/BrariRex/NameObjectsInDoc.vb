' Runs a Rhino command that names a picked object after the property that holds its id. Three
' objects reached through the shared SingletonHolder455 instance are scanned in turn by
' reflection. Each property is read by name, and when its value is a Guid equal to the picked
' object's id, the object gets the property name with its tail trimmed. ObjectRemover then runs on
' it and a message box shows the result. ViewUpdater is switched off for the whole scan and
' switched back on in Finally.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Input.Custom

Imports Newtonsoft.Json

Namespace BrariRex
<System.Runtime.InteropServices.Guid("fd7594fd-9737-4d64-8fbb-40d14cca7fb0")> _
Public Class NameObjectsInDoc
    Inherits Command

    Private Shared _instance As NameObjectsInDoc
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of the NameObjectsInDoc command.</summary>
    Public Shared ReadOnly Property Instance() As NameObjectsInDoc
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "nameobjectsindoc"
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
        ' This is the same gate as in the other commands here: a failed check runs
        ' SingletonHolder472 and ends the command with a Result read from DataTables.
        Dim lisoption As Boolean = SingletonHolder471.Check(SingletonHolder455.GetInstance())
        If lisoption = False Then
            SingletonHolder472.Run(SingletonHolder455.GetInstance())
            Return CType(DataTables.GetInt(1), Result)
        End If

        Dim rcref As ObjRef = Nothing
        Dim rcres As Result = Result.Failure
        Dim getobj As Boolean = False

        SingletonHolder473.SetState(SingletonHolder455.GetInstance(), False)
        SingletonHolder475.SetState(SingletonHolder474.GetValue(SingletonHolder455.GetInstance().m_UserControl), True)
        ' This is set before Try so that the Finally below always turns it back on, including on
        ' the early return after a failed pick.
        ViewUpdater.SetState(SingletonHolder455.GetInstance(), False)
        Try
        rcref = Nothing
        rcres = ObjectPicker.Pick("Pick object to name.", False, ObjectType.AnyObject, rcref)
        ' getobj is true whenever the pick did not succeed, and the pick's own result is then
        ' returned unchanged.
        getobj = rcres <> Result.Success
        If getobj Then
            Return rcres
        End If

        Dim objsel As RhinoObject = GripWrapper.GetObject(rcref)

        ' This is the property list of the first object's runtime type, and each property name is
        ' used below to read that property's value by late binding.
        Dim reflprop As Reflection.PropertyInfo() = PropertyReader.GetProperties(
            MeshExtractor.GetObjectType(SingletonHolder456.GetValue(SingletonHolder455.GetInstance())))
        For Each iprop As Reflection.PropertyInfo In reflprop

            ' The value is read by name with a CallType taken from DataTables and no arguments.
            ' The same table entry also sets how many characters are trimmed from the name below.
            Dim objval As Object = DynamicValueHelper.GetValue(MemberInvoker.Invoke(
                SingletonHolder456.GetValue(SingletonHolder455.GetInstance()),
                MemberResolver.GetName(iprop),
                CType(DataTables.GetInt(4), CallType),
                New Object() {}))
            If objval IsNot Nothing Then
                ' Only values whose runtime type is exactly Guid are compared with the picked
                ' object's id, and other property types are passed over.
                If MeshExtractor.GetObjectType(objval) Is TypeHandleLookup.FromHandle(GetType(System.Guid).TypeHandle) Then
                    Dim idatval As System.Guid = CType(objval, System.Guid)
                    If GuidComparer.AreEqual(idatval, ObjectIdGetter.GetId(objsel)) Then
                        ' The new name is the property name minus its last n characters, where n
                        ' is DataTables.GetInt(4). With n = 2, a property named DoorId (6
                        ' characters) would give the name Door.
                        AttributeNameSetter.SetName(ObjectAccessor.GetAttributes(objsel),
                                                    ParameterFactory.Substring(MemberResolver.GetName(iprop),
                                                                               0,
                                                                               ParameterCounter.GetLength(MemberResolver.GetName(iprop)) - DataTables.GetInt(4)))
                        ObjectRemover.Run(objsel)
                        MsgBox(MessageText.GetText(ObjectAccessor.GetAttributes(objsel)),
                               MsgBoxStyle.OkOnly,
                               StringTable.GetString(8136))
                        ' Exit For leaves only this loop, so the next two scans still run and a
                        ' later match renames the object again.
                        Exit For
                    End If
                End If
            End If
        Next

        ' The second scan is identical to the first but runs over the object from
        ' SingletonHolder457.
        reflprop = PropertyReader.GetProperties(MeshExtractor.GetObjectType(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
        For Each iprop As Reflection.PropertyInfo In reflprop
            Dim objval As Object = DynamicValueHelper.GetValue(MemberInvoker.Invoke(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()), MemberResolver.GetName(iprop), CType(DataTables.GetInt(4), CallType), New Object() {}))
            If objval IsNot Nothing Then
                If MeshExtractor.GetObjectType(objval) Is TypeHandleLookup.FromHandle(GetType(System.Guid).TypeHandle) Then
                    Dim idatval As System.Guid = CType(objval, System.Guid)
                    If GuidComparer.AreEqual(idatval, ObjectIdGetter.GetId(objsel)) Then
                        AttributeNameSetter.SetName(ObjectAccessor.GetAttributes(objsel),
                                                    ParameterFactory.Substring(MemberResolver.GetName(iprop),
                                                                               0,
                                                                               ParameterCounter.GetLength(MemberResolver.GetName(iprop)) - DataTables.GetInt(4)))
                        ObjectRemover.Run(objsel)
                        MsgBox(MessageText.GetText(ObjectAccessor.GetAttributes(objsel)),
                               MsgBoxStyle.OkOnly,
                               StringTable.GetString(8136))
                        Exit For
                    End If
                End If
            End If
        Next

        ' The third scan runs over the object from SingletonHolder535. It is the last one, so a
        ' match here sets the final name.
        reflprop = PropertyReader.GetProperties(MeshExtractor.GetObjectType(SingletonHolder535.GetValue(SingletonHolder455.GetInstance())))
        For Each iprop As Reflection.PropertyInfo In reflprop
            Dim objval As Object = DynamicValueHelper.GetValue(MemberInvoker.Invoke(SingletonHolder535.GetValue(SingletonHolder455.GetInstance()), MemberResolver.GetName(iprop), CType(DataTables.GetInt(4), CallType), New Object() {}))
            If objval IsNot Nothing Then
                If MeshExtractor.GetObjectType(objval) Is TypeHandleLookup.FromHandle(GetType(System.Guid).TypeHandle) Then
                    Dim idatval As System.Guid = CType(objval, System.Guid)
                    If GuidComparer.AreEqual(idatval, ObjectIdGetter.GetId(objsel)) Then
                        AttributeNameSetter.SetName(ObjectAccessor.GetAttributes(objsel),
                                                    ParameterFactory.Substring(MemberResolver.GetName(iprop),
                                                                               0,
                                                                               ParameterCounter.GetLength(MemberResolver.GetName(iprop)) - DataTables.GetInt(4)))
                        ObjectRemover.Run(objsel)
                        MsgBox(MessageText.GetText(ObjectAccessor.GetAttributes(objsel)),
                               MsgBoxStyle.OkOnly,
                               StringTable.GetString(8136))
                        Exit For
                    End If
                End If
            End If
        Next

        Finally
            ' Restores the state switched off before Try, whether the scans finish, return early
            ' or throw.
            ViewUpdater.SetState(SingletonHolder455.GetInstance(), True)
        End Try

        Return Result.Success
    End Function
End Class
End Namespace
