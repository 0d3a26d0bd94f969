' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.Commands: commands, their results and events.
Namespace Rhino.Commands

    Public Enum Result
        Success = 0
        Cancel = 1
        [Nothing] = 2
        Failure = 3
        UnknownCommand = 4
        CancelModalDialog = 5
        ExitRhino = &HFFFFFFF
    End Enum

    Public Enum RunMode
        Interactive = 0
        Scripted = 1
    End Enum

    <Flags>
    Public Enum Style
        None = 0
        Hidden = 1
        ScriptRunner = 2
        Transparent = 4
        DoNotRepeat = 8
        NotUndoable = 16
    End Enum

    <AttributeUsage(AttributeTargets.Class)>
    Public Class CommandStyleAttribute
        Inherits Attribute
        Public Sub New(styles As Style)
            Me.Styles = styles
        End Sub
        Public ReadOnly Property Styles As Style
    End Class

    Public Class CommandEventArgs
        Inherits EventArgs
        Public Sub New(cmd As Command, result As Result, doc As RhinoDoc)
            CommandResult = result
        End Sub
        Public ReadOnly Property CommandResult As Result
    End Class

    Public Class UndoRedoEventArgs
        Inherits EventArgs
        Public Property IsEndUndo As Boolean
    End Class

    ''' <summary>A command. The host creates one of each; each registers itself by name.</summary>
    Public MustInherit Partial Class Command
        Private Shared ReadOnly _registered As New List(Of Command)
        Public Shared Event EndCommand As EventHandler(Of CommandEventArgs)
        Public Shared Event UndoRedo As EventHandler(Of UndoRedoEventArgs)

        ''' <summary>Registers the command; a later instance of the same class takes the earlier one's place.</summary>
        Protected Sub New()
            _registered.RemoveAll(Function(c) c.GetType() Is Me.GetType())
            _registered.Add(Me)
        End Sub

        Public MustOverride ReadOnly Property EnglishName As String

        Public Overridable ReadOnly Property LocalName As String
            Get
                Return EnglishName
            End Get
        End Property

        ''' <summary>The command's Guid attribute, as the host reads it; without one, an id made from the class name (Mono gives Guid.Empty).</summary>
        Public ReadOnly Property Id As Guid
            Get
                Return If(Me.GetType().GUID <> Guid.Empty, Me.GetType().GUID, New Guid(System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(Me.GetType().FullName))))
            End Get
        End Property

        Protected MustOverride Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        ''' <summary>The commands created so far, in the order they were created.</summary>
        Public Shared ReadOnly Property Registered As IList(Of Command)
            Get
                Return _registered.AsReadOnly()
            End Get
        End Property

        ''' <summary>Finds a command by English name, else by class name (names compare without case).</summary>
        Public Shared Function FindByName(name As String) As Command
            For Each c As Command In _registered
                Dim english As String = NameOrEmpty(c)
                If english <> "" AndAlso String.Equals(english, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            For Each c As Command In _registered
                If String.Equals(c.GetType().Name, name, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Return Nothing
        End Function

        ''' <summary>The command's English name, or "" when it cannot tell it.</summary>
        Public Shared Function NameOrEmpty(c As Command) As String
            Try
                Return If(c.EnglishName, "")
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>Runs the command as the host does: RunCommand, then EndCommand.</summary>
        Public Function Execute(doc As RhinoDoc, mode As RunMode) As Result
            Dim r As Result
            _running.Add(Id)
            Try
                r = RunCommand(doc, mode)
            Finally
                _running.RemoveAt(_running.Count - 1)
            End Try
            RaiseEvent EndCommand(Me, New CommandEventArgs(Me, r, doc))
            Return r
        End Function

    End Class

End Namespace
