' The host's part of the start (stand-in for the CAD program): loads the plug-in, creates its commands,
' opens a new document, runs the commands named on the command line and shows the panel.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Rhino
Imports Rhino.Commands
Imports Rhino.PlugIns

''' <summary>One run of the host: the plug-in, its commands and the open document.</summary>
Public Class HostSession
    Public Property PlugIn As PlugIn
    Public Property LoadResult As LoadReturnCode
    Public ReadOnly Property Commands As New List(Of Command)
    Public Property Doc As RhinoDoc
    Public Property LastException As Exception

    Private Shared ReadOnly _loaded As New Dictionary(Of String, HostSession)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>Loads the plug-in at pluginPath, calls its load, creates one of each command and opens a new document.
    ''' A plug-in already loaded in this process is not loaded again: the new session shares it and gets a new document.</summary>
    Public Shared Function Load(pluginPath As String) As HostSession
        Dim s As New HostSession()
        Dim fullPath As String = Path.GetFullPath(pluginPath)
        Dim earlier As HostSession = Nothing
        If _loaded.TryGetValue(fullPath, earlier) Then
            s.PlugIn = earlier.PlugIn
            s.LoadResult = earlier.LoadResult
            s.Commands.AddRange(earlier.Commands)
            s.Doc = RhinoDoc.Create(Nothing)
            Return s
        End If
        Dim asm As Assembly = Assembly.LoadFrom(fullPath)
        Dim types As Type()
        Try
            types = asm.GetTypes()
        Catch ex As ReflectionTypeLoadException
            types = ex.Types.Where(Function(t) t IsNot Nothing).ToArray()
        End Try

        Dim plugInType As Type = types.FirstOrDefault(Function(t) t.IsSubclassOf(GetType(PlugIn)) AndAlso Not t.IsAbstract)
        If plugInType Is Nothing Then Throw New InvalidOperationException("No PlugIn class in " & pluginPath)
        s.PlugIn = DirectCast(Activator.CreateInstance(plugInType), PlugIn)
        Try
            s.LoadResult = s.PlugIn.LoadPlugIn()
        Catch ex As Exception
            s.LastException = ex
            s.LoadResult = LoadReturnCode.ErrorShowDialog
            RhinoApp.WriteLine("Load failed: " & ex.ToString())
        End Try
        RhinoApp.WriteLine("Loaded " & plugInType.FullName & ": " & s.LoadResult.ToString())

        For Each t As Type In types.Where(Function(c) c.IsSubclassOf(GetType(Command)) AndAlso Not c.IsAbstract).OrderBy(Function(c) c.Name)
            Try
                s.Commands.Add(DirectCast(Activator.CreateInstance(t), Command))
            Catch ex As Exception
                RhinoApp.WriteLine("Could not create command " & t.Name & ": " & If(ex.InnerException, ex).Message)
            End Try
        Next

        s.Doc = RhinoDoc.Create(Nothing)
        _loaded(fullPath) = s
        Return s
    End Function

    ''' <summary>A command by English name, else by class name.</summary>
    Public Function FindCommand(name As String) As Command
        Dim c As Command = Commands.FirstOrDefault(Function(x) Command.NameOrEmpty(x) <> "" AndAlso String.Equals(Command.NameOrEmpty(x), name, StringComparison.OrdinalIgnoreCase))
        Return If(c, Commands.FirstOrDefault(Function(x) String.Equals(x.GetType().Name, name, StringComparison.OrdinalIgnoreCase)))
    End Function

    ''' <summary>Runs a command with the answers given to its prompts; an exception in it gives Failure (kept in LastException).</summary>
    Public Function Run(name As String, answers As IEnumerable(Of String)) As Result
        Input.InputScript.Load(answers)
        Return Run(name)
    End Function

    ''' <summary>Runs a command with the answers left in the input script.</summary>
    Public Function Run(name As String) As Result
        LastException = Nothing
        Dim c As Command = FindCommand(name)
        If c Is Nothing Then
            RhinoApp.WriteLine("Unknown command: " & name)
            Return Result.UnknownCommand
        End If
        Try
            ' Commands here always get RunMode.Interactive, even though their answers come from
            ' the input script; Rhino passes RunMode.Scripted when a command is run scripted, as
            ' with a dash-prefixed name.
            Return c.Execute(Doc, RunMode.Interactive)
        Catch ex As Exception
            LastException = ex
            RhinoApp.WriteLine(c.GetType().Name & " failed: " & ex.ToString())
            Return Result.Failure
        End Try
    End Function

    ''' <summary>What the document holds: objects by type, layers with their object counts, named views, user strings.</summary>
    Public Function Summary() As String
        Dim sb As New System.Text.StringBuilder()
        Dim objs As List(Of DocObjects.RhinoObject) = Doc.Objects.ToList()
        sb.AppendLine("Objects: " & objs.Count)
        For Each g In objs.GroupBy(Function(o) o.ObjectType).OrderBy(Function(x) x.Key.ToString())
            sb.AppendLine("  " & g.Key.ToString() & ": " & g.Count())
        Next
        sb.AppendLine("Layers: " & Doc.Layers.Count)
        For Each l As DocObjects.Layer In Doc.Layers
            sb.AppendLine("  " & l.Name & ": " & objs.Where(Function(o) o.Attributes.LayerIndex = l.Index).Count() & " objects")
        Next
        sb.AppendLine("Named views: " & Doc.NamedViews.Count)
        sb.Append("User strings: " & Doc.Strings.Count)
        Return sb.ToString()
    End Function

    ''' <summary>Opens each registered panel in a window and keeps them until closed, or for closeAfterSeconds when above 0.</summary>
    Public Function ShowPanels(closeAfterSeconds As Double) As Integer
        Dim ids As Guid() = UI.Panels.GetRegisteredPanelIds()
        If ids.Length = 0 Then
            RhinoApp.WriteLine("No panel registered.")
            Return 0
        End If
        For Each id As Guid In ids
            UI.Panels.OpenPanel(id)
        Next
        If Application.OpenForms.Count = 0 Then Return 0
        Dim context As New ApplicationContext()
        Dim forms As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        For Each f As Form In forms
            RhinoApp.WriteLine("Panel shown: " & f.Text)
            AddHandler f.FormClosed, Sub()
                                         If Application.OpenForms.Count = 0 Then context.ExitThread()
                                     End Sub
        Next
        Dim timer As Timer = Nothing
        If closeAfterSeconds > 0 Then
            timer = New Timer() With {.Interval = Math.Max(1, CInt(closeAfterSeconds * 1000))}
            AddHandler timer.Tick, Sub()
                                       timer.Stop()
                                       For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                           f.Close()
                                       Next
                                       context.ExitThread()
                                   End Sub
            timer.Start()
        End If
        Dim idle As EventHandler = Sub(sender, e) RhinoApp.RaiseIdle()
        AddHandler Application.Idle, idle
        Application.Run(context)
        RemoveHandler Application.Idle, idle
        Return forms.Count
    End Function
End Class

Public Module HostProgram
    Private Const Usage As String = "Host.exe [--plugin BrariRex.dll] [--list] [--script FILE] [--panel [--close-after SECONDS]] [COMMAND ...]"

    <STAThread>
    Public Function Main(args As String()) As Integer
        Dim pluginPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BrariRex.dll")
        Dim scriptPath As String = Nothing
        Dim list As Boolean = False
        Dim panel As Boolean = False
        Dim closeAfter As Double = 0
        Dim names As New List(Of String)
        Dim i As Integer = 0
        While i < args.Length
            Select Case args(i)
                Case "--plugin" : i += 1 : pluginPath = args(i)
                Case "--script" : i += 1 : scriptPath = args(i)
                Case "--list" : list = True
                Case "--panel" : panel = True
                Case "--close-after" : i += 1 : closeAfter = Double.Parse(args(i), Globalization.CultureInfo.InvariantCulture)
                Case "--help", "-h"
                    Console.WriteLine(Usage)
                    Return 0
                Case Else : names.Add(args(i))
            End Select
            i += 1
        End While

        Dim session As HostSession = HostSession.Load(pluginPath)
        If session.LoadResult <> LoadReturnCode.Success Then Return 2

        If list Then
            For Each c As Command In session.Commands
                Console.WriteLine(c.GetType().Name & If(Command.NameOrEmpty(c) = "", "", vbTab & Command.NameOrEmpty(c)))
            Next
        End If

        Input.InputScript.Load(If(scriptPath Is Nothing, New String() {}, File.ReadAllLines(scriptPath)))
        Dim failed As Integer = 0
        For Each name As String In names
            Dim r As Result = session.Run(name)
            Console.WriteLine(name & ": " & r.ToString())
            If r <> Result.Success Then failed += 1
        Next
        If names.Count > 0 Then Console.WriteLine(session.Summary())

        If panel Then session.ShowPanels(closeAfter)
        Return If(failed = 0, 0, 1)
    End Function
End Module
