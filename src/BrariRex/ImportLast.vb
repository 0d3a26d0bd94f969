Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino
Namespace BrariRex

''' <summary>
''' Only checks the current last's side and restores the last. It imports no geometry.
''' </summary>
<System.Runtime.InteropServices.Guid("16f4a7db-7c06-4eef-aefd-f31d4ef0f89f")> _
Public Class ImportLast
    Inherits Command

    Public Sub New()
        ' Rhino only creates one instance of each command class defined in a
        ' plug-in, so it is safe to store a refence in a static property.
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As ImportLast
        Get
            Return _instance
        End Get
    End Property
    Private Shared _instance As ImportLast

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "ImportLast"
        End Get
    End Property

    Protected Overrides Function RunCommand( _
          ByVal doc As RhinoDoc, _
          ByVal mode As Commands.RunMode _
          ) As Result

        ' When the initialization state matches the table value, the last is regenerated and the
        ' command ends.
        Dim FIRST_Check As Boolean = If(IsLastInitialized(LoadLast), 1, 0) = DataTables.GetInt(0)
        If FIRST_Check Then
            RegenerateLast(LoadLast)
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' The side is read before RestoreLast, so the message reflects the last as it was before
        ' restoring.
        Dim DocumentSpace As Boolean = LastLeftorRight(GetLast(LoadLast))

        RestoreLast(LoadLast, DataTables.GetInt(0) <> 0)
        UserInterfaceInitializer(GetInterfaceSettings(LoadLast.m_UserControl), DataTables.GetInt(2) <> 0)

        If DocumentSpace Then
            MsgBox(StringTable.Language(612), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(266))
            Return CType(DataTables.GetInt(1), Result)
        End If

        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class

End Namespace
