' Sets one named property, given as text, on each of the plug-in's last, insert and bottom objects
' that has it. RunCommand reads a property name and a value through TextInput. For each object it
' looks the name up with PropertyFinder on what MeshExtractor returns, converts the text to that
' property's type with ValueConverter, and writes it through PropertyWriter. The three objects are
' handled one after another and independently, so a missing property or a failure on one does not
' stop the others.
Imports Rhino.Commands

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("fd7594fd-9737-4d64-8fbb-40d14dca7fb0")>
    Public Class ChangeParameter
        Inherits Command
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub
        ''' <summary>
        ''' Set by the constructor, so it is Nothing until Rhino has created the command.
        ''' </summary>
        Private Shared _instance As ChangeParameter

        ''' <summary>The only instance of this command.</summary>
        Public Shared ReadOnly Property Instance() As ChangeParameter
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>The command name.</summary>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return StringTable.GetString(20263)
            End Get
        End Property

        ''' <summary>
        ''' Returns Failure only when the plug-in is disabled. Otherwise it returns Success, even if
        ''' no object had the property or every write failed.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As Rhino.RhinoDoc, mode As RunMode) As Rhino.Commands.Result
            If SingletonHolder471.IsEnabled(SingletonHolder455.GetPlugIn()) = False Then
                SingletonHolder472.Close(SingletonHolder455.GetPlugIn())
                Return Result.Failure
            End If

            SingletonHolder473.SetLastRunWasActivate(SingletonHolder455.GetPlugIn(), False)
            SingletonHolder475.SetState(SingletonHolder474.GetHost(SingletonHolder455.GetPlugIn().m_UserControl), True)

            Dim PP_PropertyName As String = Nothing
            Dim PP_PropertyValue As String = Nothing

            ' The name is read first and the value second. Both stay as plain strings until a
            ' matching property's type is known.
            TextInput.Read(StringTable.GetString(20154), False, PP_PropertyName)
            TextInput.Read(StringTable.GetString(19841), False, PP_PropertyValue)

            ' The lookup runs on what MeshExtractor.Extract returns for the last, but the write
            ' below targets the last object itself, so the property found must also apply to that
            ' object.
            Dim PP_LastInfo As System.Reflection.PropertyInfo = PropertyFinder.Find(MeshExtractor.Extract(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())), PP_PropertyName)

            If Not PP_LastInfo Is Nothing Then
                ' An exception from converting or writing is caught and dropped, and the next
                ' object is still tried.
                Try
                    Dim PP_LastValue As Object = ValueConverter.Convert(PP_PropertyValue, PropertyTypeReader.Read(PP_LastInfo))
                    PropertyWriter.Write(PP_LastInfo, SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn()), PP_LastValue)
                Catch ex As Exception
                End Try
            End If

            ' Insert gets the same lookup, conversion and write, with the same text value as the
            ' last.
            Dim PP_InsertInfo As System.Reflection.PropertyInfo = PropertyFinder.Find(MeshExtractor.Extract(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())), PP_PropertyName)

            If Not PP_InsertInfo Is Nothing Then
                Try
                    Dim PP_InsertValue As Object = ValueConverter.Convert(PP_PropertyValue, PropertyTypeReader.Read(PP_InsertInfo))
                    PropertyWriter.Write(PP_InsertInfo, SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn()), PP_InsertValue)
                Catch ex As Exception
                End Try
            End If

            ' Bottom is handled last in the same way. A name present on more than one object gets
            ' the same value on each.
            Dim PP_BottomInfo As System.Reflection.PropertyInfo = PropertyFinder.Find(MeshExtractor.Extract(SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn())), PP_PropertyName)

            If Not PP_BottomInfo Is Nothing Then
                Try
                    Dim PP_BottomValue As Object = ValueConverter.Convert(PP_PropertyValue, PropertyTypeReader.Read(PP_BottomInfo))
                    PropertyWriter.Write(PP_BottomInfo, SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn()), PP_BottomValue)
                Catch ex As Exception
                End Try
            End If

            Return Result.Success
        End Function
    End Class
End Namespace
