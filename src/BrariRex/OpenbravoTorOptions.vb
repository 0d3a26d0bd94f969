' Runs a Rhino command that opens the options form. After the same gate as the other commands, it
' warns but goes on when PluginCheckAlt fails, then calls PlugInReset. It then runs a set of
' preparation calls on the shared instance and the document, and finally shows a new OptionsForm
' through DialogHost.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Input.Custom

Imports Newtonsoft.Json

Namespace BrariRex
<System.Runtime.InteropServices.Guid("f32f8190-3fae-4993-afbe-f397898ed995")> _
<CommandStyle(Style.ScriptRunner)>
Public Class OpenbravoTorOptions
    Inherits Command

    Private Shared _instance As OpenbravoTorOptions
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of the OpenbravoTorOptions command.</summary>
    Public Shared ReadOnly Property Instance() As OpenbravoTorOptions
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "openbravotoroptions"
        End Get
    End Property

    Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Rhino.Commands.Result
        Dim rcres As Rhino.Commands.Result
        Dim podooptfrm As OptionsForm
        Dim getopt As Boolean = SingletonHolder471.Check(SingletonHolder455.GetInstance())

        If getopt = False Then
            SingletonHolder472.Run(SingletonHolder455.GetInstance())
            rcres = CType(DataTables.GetInt(1), Result)
            Return rcres
        End If

        ' This is only a warning: unlike the gate above, a failed check does not stop the command.
        If PluginCheckAlt.Check(SingletonHolder455.GetInstance()) = False Then
            MsgBox(StringTable.GetString(8029), MsgBoxStyle.OkOnly, StringTable.GetString(9814))
        End If

        SingletonHolder473.SetState(SingletonHolder455.GetInstance(), False)
        ' Any exception from this call is swallowed, so the reset and the form display below still
        ' happen.
        Try
            SingletonHolder475.SetState(SingletonHolder474.GetValue(SingletonHolder455.GetInstance().m_UserControl), True)
        Catch ex As Exception
        End Try
        PlugInReset.Reset(SingletonHolder455.GetInstance())

        SingletonHolder529.Run(SingletonHolder455.GetInstance(), doc)
        SingletonHolder530.Run(SingletonHolder455.GetInstance())
        SingletonHolder533.Apply(SingletonHolder531.GetValue(doc), SingletonHolder532.GetValue(SingletonHolder455.GetInstance()))
        SingletonHolder534.SetState(SingletonHolder455.GetInstance(), False)

        ' A new form is created on each run and shown with a color from ColorSource, and the
        ' command reports Success once DialogHost.Show returns.
        podooptfrm = OptionsFactory.Create()
        DialogHost.Show(podooptfrm, ColorSource.GetValue())
        rcres = Result.Success

        Return rcres
    End Function
End Class
End Namespace
