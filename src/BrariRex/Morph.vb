Imports System.Runtime.InteropServices
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Collections


Namespace BrariRex
<CommandStyle(Style.ScriptRunner)>
Partial Public Class Morph
  Inherits Rhino.Commands.Command

  Private Shared _activeMorph As Morph
  Private _targetPointStore As List(Of Point3d)
  Private _sourcePointStore As List(Of Point3d)
  ''' <summary>
  ''' Defaults to False, so the source is not mirrored unless this is set.
  ''' </summary>
  Private _mirrorSourceFlag As Boolean

  Public Sub New()
    ' Rhino only creates one instance of each command class defined in a
    ' plug-in, so it is safe to store a refence in a static property.
    _activeMorph = Me
  End Sub


  ''' <summary>The only instance of this command.</summary>
  Public Shared ReadOnly Property Instance() As Morph
    Get
      ' Returns Nothing until Rhino has constructed the command.
      Return _activeMorph
    End Get
  End Property

  ''' <returns>The command name as it appears on the Rhino command line.</returns>

  Public Overrides ReadOnly Property EnglishName() As String
    Get
      Return "Morph"
    End Get
  End Property

  ''' <summary>
  ''' Returns the stored list itself, so a caller's changes show up here; stays Nothing until first
  ''' assigned.
  ''' </summary>
  Public Property TargetPoints As List(Of Point3d)
    Get
      Return _targetPointStore
    End Get
    Set(value As List(Of Point3d))
      _targetPointStore = value
    End Set
  End Property

  Public Property SourcePoints As List(Of Point3d)
    Get
      Return _sourcePointStore
    End Get
    Set(value As List(Of Point3d))
      _sourcePointStore = value
    End Set
  End Property

  Public Property MirrorSource As Boolean
    Get
      Return _mirrorSourceFlag
    End Get
    Set(value As Boolean)
      _mirrorSourceFlag = value
    End Set
  End Property

End Class
End Namespace
