Imports System.Collections.Generic
Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.FileIO
Imports Rhino.Geometry

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    Inherits Rhino.PlugIns.PlugIn

#Region "2024 additional functions"

    Public Sub GetIDFromDocObjectName(doc As RhinoDoc)
        Dim docSettings As Boolean
        docSettings = SubDEnabledCheck.IsEnabled(LastSettingsSource.GetLast(Me))
        If docSettings Then
            If Not FlagSettingsReader.ReadFlag(LastSettingsSource.GetLast(Me)) Then
                If Not CurveClassifier.IsClassified(LastSettingsSource.GetLast(Me)) Then
                    SubDLastIdWriter.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                Else
                    SubDLastIdWriterClassified.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                End If
            Else
                If Not CurveClassifier.IsClassified(LastSettingsSource.GetLast(Me)) Then
                    SubDLastIdWriterFlagged.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                Else
                    SubDLastIdWriterFlaggedClassified.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                End If
            End If
        Else
            If Not FlagSettingsReader.ReadFlag(LastSettingsSource.GetLast(Me)) Then
                If Not CurveClassifier.IsClassified(LastSettingsSource.GetLast(Me)) Then
                    MeshLastIdWriter.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                Else
                    MeshLastIdWriterClassified.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                End If
            Else
                If Not CurveClassifier.IsClassified(LastSettingsSource.GetLast(Me)) Then
                    MeshLastIdWriterFlagged.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                Else
                    MeshLastIdWriterFlaggedClassified.Apply(LastSettingsSource.GetLast(Me), DocumentIdReader.Read(doc, "EstheticSmile.userdataId"))
                End If
            End If
        End If

        If InsertExistenceCheck.Exists(InsertSettingsSource.GetInsert(Me)) Then
            If SubDEnabledCheck.IsEnabled(LastSettingsSource.GetLast(Me)) Then
                SubDInsertIdWriter.Apply(InsertSettingsSource.GetInsert(Me), DocumentIdReader.Read(doc, "scanCall.DwrlDemo"))
            Else
                MeshInsertIdWriter.Apply(InsertSettingsSource.GetInsert(Me), DocumentIdReader.Read(doc, "scanCall.DwrlDemo"))
            End If
        End If

        If BrepExistenceCheck.Exists(BottomSettingsSource.GetBottom(Me)) Then
            If SubDEnabledCheck.IsEnabled(LastSettingsSource.GetLast(Me)) Then
                SubDBottomIdWriter.Apply(BottomSettingsSource.GetBottom(Me), DocumentIdReader.Read(doc, "scanBottom.DwrlDemo"))
            Else
                MeshBottomIdWriter.Apply(BottomSettingsSource.GetBottom(Me), DocumentIdReader.Read(doc, "scanBottom.DwrlDemo"))
            End If
        End If

        If FlagCheck.IsSet(DocumentSettingsSource.GetDocumentSettings(Me)) Then
            If DocumentSettingsReader.ReadValue(DocumentSettingsSource.GetDocumentSettings(Me)) = "TRAY" Or DocumentSettingsReader.ReadValue(DocumentSettingsSource.GetDocumentSettings(Me)) = "LRRECT" Then
                FootTrayIdWriter.Apply(FootSettingsSource.GetFoot(Me), DocumentIdReader.Read(doc, "MaxillaryTray.DwrlDemo"))
            End If

            If (DocumentSettingsReader.ReadValue(DocumentSettingsSource.GetDocumentSettings(Me)) = "JigFoot" Or DocumentSettingsReader.ReadValue(DocumentSettingsSource.GetDocumentSettings(Me)) = "LRRECT" Or DocumentSettingsReader.ReadValue(DocumentSettingsSource.GetDocumentSettings(Me)) = "JigLid") Then
                FootJigIdWriter.Apply(FootSettingsSource.GetFoot(Me), DocumentIdReader.Read(doc, "MaxillaryTray.DwrlDemo"))
            End If
        End If

    End Sub
#End Region

#Region "8.1.1.0 additional functions"

    ' Method to read and write object data in simple format (similar to "ToString" implementation for the class)
    '(don't need to define the properties for it but then it is less flexible => need to ensure all parts of the data that's specific to the object written out here (not good if adding further properties?))
    'Need to sort the properties in alphabetical order to make the reading easier
    Public Function WriteSimplePropertiesSorted(obj As Object, writer As BinaryArchiveWriter) As Boolean
        Try
            ' Retrieve the properties of the object
            Dim properties As PropertyInfo() = obj.GetType().GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            Dim sortedProperties As PropertyInfo() = properties.Where(Function(p) p.CanWrite).ToArray()

            ' Iterate through properties and write them to the file
            writer.WriteInt(sortedProperties.Length) 'need to give length up front (in JSON example it's done in the annotations)
            For pIndex As Integer = 0 To sortedProperties.Length - 1
                Dim propertyInfo As PropertyInfo = sortedProperties(pIndex)

                ' Retrieve property name and value
                Dim propertyName As String = propertyInfo.Name
                Dim objValue As Object = propertyInfo.GetValue(obj)

                Dim propertyType As Type = propertyInfo.PropertyType
                Dim isIntStoredAsEnum As Boolean = propertyType Is GetType(Int32)

                ' Write property name and value to binary file
                '(Is it good to use a MemoryStream to write to the binary file, after everything else has been written?)
                writer.WriteString(propertyName)

                ' Serialize and write the data based on the property type
                If isIntStoredAsEnum Then
                    'Probably also need to store the specific class being stored (so can distinguish types - specified as enum in class)
                    'If the object is an Int32 => store it as an enum
                    writer.WriteInt(CInt(objValue))
                Else
                    'Get the native type of the property (only for native types in C#)
                    If propertyType Is GetType(Double) Then
                        ' as all Doubles are treated the same in C# - no need to include the type information
                        writer.WriteDouble(CDbl(objValue))
                    ElseIf propertyType Is GetType(Boolean) Then
                        ' as all Boolean values are treated the same in C# - no need to include the type information
                        writer.WriteBool(CBool(objValue))
                    ElseIf propertyType Is GetType(String) Then
                        ' as all Strings are treated the same in C# - no need to include the type information
                        Dim temp As String
                        temp = DirectCast(objValue, String)
                        If temp Is Nothing Then temp = ""
                        writer.WriteString(temp)
                    ElseIf propertyType Is GetType(Decimal) Then
                        ' Decimal is a C# value type => can simplify its output and read by outputting the relevant values
                        writer.WriteString(CStr(objValue)) 'write out the string representation of the decimal
                    End If
                End If
            Next


            ' Success while saving the objects
            Return True
        Catch ex As Exception
            ' Error while testing the JSON approach to reading and writing object data
            ' Report the error and skip JSON approach
            Return False
        End Try
    End Function

    Public Function ReadJsonApproach(obj As Object, reader As BinaryArchiveReader) As Boolean
        Try
            Dim objType As Type = obj.GetType

            Dim propertiesMap As Dictionary(Of String, PropertyInfo) = objType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Where(Function(p) p.CanWrite).ToDictionary(Function(p) p.Name, Function(p) p)
            Dim numProperties As Integer = reader.ReadInt()
            For pIndex As Integer = 1 To numProperties
                ' Read property name from the binary file
                Dim propertyName As String = reader.ReadString()
                ' Find the corresponding PropertyInfo object
                If propertiesMap.ContainsKey(propertyName) Then
                    Dim propertyInfo As PropertyInfo = propertiesMap(propertyName)
                    Dim propertyType As Type = propertyInfo.PropertyType
                    Dim isIntStoredAsEnum As Boolean = propertyType Is GetType(Int32) 'True if it's an Integer 'normal attribute or enumerated attribute]
                    If isIntStoredAsEnum Then
                        propertyInfo.SetValue(obj, reader.ReadInt())
                    Else
                        ' Entry is a basic C# type => just specify the value stored there
                        If (propertyType Is GetType(Double)) Then
                            ' Perform logic for a Double entry
                            propertyInfo.SetValue(obj, reader.ReadDouble()) 'Normally have information on the disk in order - so can treat in that order
                        ElseIf (propertyType Is GetType(Boolean)) Then
                            ' Perform logic for a Boolean entry
                            propertyInfo.SetValue(obj, reader.ReadBool()) 'Normally have information on the disk in order - so can treat in that order
                        ElseIf (propertyType Is GetType(String)) Then
                            ' Perform logic for a String entry
                            propertyInfo.SetValue(obj, reader.ReadString()) 'Normally have information on the disk in order - so can treat in that order
                        ElseIf (propertyType Is GetType(Decimal)) Then
                            ' Perform logic for a Decimal entry
                            Dim dataStr As String = reader.ReadString
                            Dim myDec As Decimal
                            Dim isDec As Boolean = Decimal.TryParse(dataStr, myDec)
                            If isDec Then 're-write if it is a decimal
                                propertyInfo.SetValue(obj, myDec)
                            End If

                        End If
                    End If
                Else
                    ' Property name not found in the class - therefore skip over the data from the disk (and still handle the next property)
                    ' Handle this case accordingly
                    Dim dataStr As String = reader.ReadString 'read in the current value - but can't size the 'propertyInfo' to the current value (so throw it away)
                End If
            Next

            Return True
        Catch ex As Exception
            ' Error while testing the JSON approach to reading and writing object data
            ' Report the error and skip JSON approach
            Return False
        End Try
    End Function

    ''' <summary>
    ''' As the name suggests it's a helper for reading the old file approach
    ''' </summary>
    ''' <param name="archive"></param>
    ''' <param name="Instance"></param>
    ''' <returns></returns>
    Public Function ReadOldApproachHelper(archive As Rhino.FileIO.BinaryArchiveReader, Instance As Object) As Boolean
        Dim dummy1, dummy2 As Integer 'dummy variables when not needed for backwards compatibility
        Dim typeName As Boolean
        Dim readResult As Boolean = False
        archive.Read3dmChunkVersion(dummy1, dummy2)

        Dim m_displaySettings As System.Runtime.Serialization.IFormatter
        Dim memoryStream As System.IO.MemoryStream
        Dim ReceiveExportSettings As Object
        Dim serializedSettings As Byte()

        Try
            ' Read old settings of the export object saved on disk
            ' This approach is adapted from an old approach used to save the object
            serializedSettings = archive.ReadByteArray()
            memoryStream = New System.IO.MemoryStream(serializedSettings)
            m_displaySettings = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
            m_displaySettings.Binder = New SettingsTypeBinder()

            ' Deserialize the settings according to the type of the object being read
            typeName = Instance.GetType() = LastSettingsSource.GetLast(Me).GetType()

            If typeName Then
                If PrepStatusSource.GetStatus(Me) = "PrepCheck" Then
                    MsgBox("Stl files imported using CADdie are incompatible with older version 8 scans - please rescan in the new version", MsgBoxStyle.OkOnly, "BrariRex")
                    Return False
                End If
                ReceiveExportSettings = DirectCast(m_displaySettings.Deserialize(memoryStream), Last)
            ElseIf Instance.GetType() = InsertSettingsSource.GetInsert(Me).GetType() Then
                If PrepStatusSource.GetStatus(Me) = "PrepCheck" Then
                    MsgBox("Stl files imported using CADdie are incompatible with older version 8 scans - please rescan in the new version", MsgBoxStyle.OkOnly, "BrariRex")
                    Return False
                End If
                ReceiveExportSettings = DirectCast(m_displaySettings.Deserialize(memoryStream), Insert)
            ElseIf Instance.GetType() = BottomSettingsSource.GetBottom(Me).GetType() Then
                If PrepStatusSource.GetStatus(Me) = "PrepCheck" Then
                    MsgBox("Stl files imported using CADdie are incompatible with older version 8 scans - please rescan in the new version", MsgBoxStyle.OkOnly, "BrariRex")
                    Return False
                End If
                ReceiveExportSettings = DirectCast(m_displaySettings.Deserialize(memoryStream), Bottom)
            ElseIf Instance.GetType() = FootSettingsSource.GetFoot(Me).GetType() Then
                If PrepStatusSource.GetStatus(Me) = "PrepCheck" Then
                    MsgBox("Stl files imported using CADdie are incompatible with older version 8 scans - please rescan in the new version", MsgBoxStyle.OkOnly, "BrariRex")
                    Return False
                End If
                ReceiveExportSettings = DirectCast(m_displaySettings.Deserialize(memoryStream), Foot)
            ElseIf Instance.GetType() = DocumentSettingsSource.GetDocumentSettings(Me).GetType() Then
                If PrepStatusSource.GetStatus(Me) = "PrepCheck" Then
                    MsgBox("Stl files imported using CADdie are incompatible with older version 8 scans - please rescan in the new version", MsgBoxStyle.OkOnly, "BrariRex")
                    Return False
                End If
                ReceiveExportSettings = DirectCast(m_displaySettings.Deserialize(memoryStream), DocumentSettings)
            End If

            If ReceiveExportSettings IsNot Nothing Then
                ' Pass the deserialized settings on to the object being read
                Instance.Create(ReceiveExportSettings)
            End If

            readResult = Not archive.ReadErrorOccured
        Catch ex As Exception
            ' Error deserializing the data on the disk => skip over the segment
            Return False
        End Try

        Return readResult

    End Function

    ''' <summary>
    ''' The old format holds the plug-in's modules: its own types, the host's geometry and plain
    ''' values, and lists and dictionaries of them. Any other type in the stream is refused.
    ''' </summary>
    Friend Class SettingsTypeBinder
        Inherits System.Runtime.Serialization.SerializationBinder
        Private Shared ReadOnly PlainTypes As Type() = {GetType(String), GetType(Guid), GetType(Decimal), GetType(DateTime), GetType(TimeSpan), GetType(System.Drawing.Color), GetType(System.Globalization.NumberFormatInfo),
            GetType(ArrayList), GetType(Hashtable), GetType(List(Of )), GetType(Dictionary(Of ,)), GetType(KeyValuePair(Of ,))}
        Private Shared ReadOnly Comparers As String() = {"System.Collections.Generic.GenericEqualityComparer`1", "System.Collections.Generic.ObjectEqualityComparer`1", "System.Collections.Generic.EnumEqualityComparer`1"}

        Public Overrides Function BindToType(assemblyName As String, typeName As String) As Type
            Dim t As Type = Type.GetType(typeName & ", " & assemblyName, AddressOf FindAssembly, Nothing, False)
            If t Is Nothing OrElse Not IsAllowed(t) Then Throw New System.Runtime.Serialization.SerializationException(typeName)
            Return t
        End Function

        ' The plug-in's own types are taken from this build, whatever version wrote the file.
        Private Shared Function FindAssembly(name As AssemblyName) As Assembly
            If name.Name = GetType(BrariRexPlugIn).Assembly.GetName().Name Then Return GetType(BrariRexPlugIn).Assembly
            Return Assembly.Load(name)
        End Function

        Private Shared Function IsAllowed(t As Type) As Boolean
            If t.IsArray Then Return IsAllowed(t.GetElementType())
            If t.IsGenericType AndAlso Not t.IsGenericTypeDefinition Then Return IsAllowed(t.GetGenericTypeDefinition()) AndAlso t.GetGenericArguments().All(AddressOf IsAllowed)
            Return t.Assembly Is GetType(BrariRexPlugIn).Assembly OrElse t.Assembly Is GetType(RhinoDoc).Assembly OrElse t.IsPrimitive OrElse t.IsEnum OrElse PlainTypes.Contains(t) OrElse Comparers.Contains(t.FullName)
        End Function
    End Class

#End Region


End Class

End Namespace
