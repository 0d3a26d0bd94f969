Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino
Namespace BrariRex

''' <summary>
''' Only runs the licence and editing checks and resumes the panel. It imports no geometry.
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

        ' When the licence check matches the table value, the licence preview runs and the
        ' command ends.
        Dim FIRST_Check As Boolean = If(BrariRexPlugIn.Instance.CheckLicense(), 1, 0) = DataTables.GetInt(0)
        If FIRST_Check Then
            BrariRexPlugIn.Instance.Preview()
            Return CType(DataTables.GetInt(1), Result)
        End If

        ' The editing flag is read before the plug-in is resumed, so the message reflects the state
        ' as it was before.
        Dim DocumentSpace As Boolean = BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing

        BrariRexPlugIn.Instance.IsSuspended = DataTables.GetInt(0) <> 0
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = DataTables.GetInt(2) <> 0

        If DocumentSpace Then
            MsgBox(StringTable.Language(612), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.Language(266))
            Return CType(DataTables.GetInt(1), Result)
        End If

        Return CType(DataTables.GetInt(0), Result)
    End Function

End Class

End Namespace
