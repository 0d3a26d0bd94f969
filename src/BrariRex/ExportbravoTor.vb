' Runs the plug-in's export sequence for the current document after the shared startup checks.
' After the activation check and the flag and panel updates, missing settings abort with a
' message. Otherwise three plug-in calls run in order: reset, export with the document, finish.
' The command then reads the last, bottom, insert and settings objects and returns success.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom

Namespace BrariRex
    <System.Runtime.InteropServices.Guid("05a60176-7eef-4d3c-8d24-13f67020b1b8")> _
    <CommandStyle(Style.ScriptRunner)> _
    Public Class ExportbravoTor
        Inherits Command
        ''' <summary>
        ''' Keeps the newest constructed instance in the shared field that Instance returns.
        ''' </summary>
        Public Sub New()
            _instance = Me
        End Sub

        ''' <summary>Gets the only instance of the ExportbravoTor command.</summary>
        Public Shared ReadOnly Property Instance As ExportbravoTor
            Get
                Return _instance
            End Get
        End Property

        Private Shared _instance As ExportbravoTor
        Public Overrides ReadOnly Property EnglishName As String
            Get
                Return "ExportbravoTor"
            End Get
        End Property

        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            Dim hasMissingValues As Boolean

            ' Unlike the mockup and component commands, this command has no login-based early
            ' exit.
            If SingletonHolder471.IsActivated(SingletonHolder455.GetInstance()) = False Then
                SingletonHolder472.ShowActivation(SingletonHolder455.GetInstance())
                Return Result.Failure
            End If

            ' The flag and panel are changed before the settings check, so a failed check still
            ' leaves them changed.
            SingletonHolder473.SetFlag(SingletonHolder455.GetInstance(), False)
            SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), True)
            hasMissingValues = SingletonHolder477.HasMissingValues(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
            If hasMissingValues Then
                MsgBox(StringTable.GetString(21907), MsgBoxStyle.OkOnly, StringTable.GetString(21864))
                Return Result.Failure
            End If

            ' Reset runs before Export and Finish after it. Any exception from these calls
            ' propagates, because none of them is wrapped in a Try block.
            PlugInReset.Reset(SingletonHolder455.GetInstance())
            SingletonHolder529.Export(SingletonHolder455.GetInstance(), doc)
            SingletonHolder530.Finish(SingletonHolder455.GetInstance())

            Dim lastNumber As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
            Dim bottomNumber As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
            Dim l_InsertObjectBy As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
            Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
            Dim layerName As String = "Shoemaker_Machine"
            Return Result.Success
        End Function
    End Class
End Namespace
