' Members of BrariRexPlugIn that files of the first commit call and that no file declares (DESIGN.md, "Members that exist nowhere").
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    ' Part #42 (joints, pins and the parts of a shoe)
    ''' <summary>The active last, as the commands of the shoe parts read it.</summary>
    Public ReadOnly Property Last As Last
        Get
            Return LastActive
        End Get
    End Property

    ''' <summary>The active insert.</summary>
    Public ReadOnly Property Insert As Insert
        Get
            Return InsertActive
        End Get
    End Property

    ''' <summary>The settings of the current document.</summary>
    Public ReadOnly Property DocumentSettings As DocumentSettings
        Get
            Return CurrentDocumentSettings
        End Get
    End Property

    ''' <summary>What a command does when the licence check fails: it shows the refusal.</summary>
    Public Sub KeyActivate()
        Preview()
    End Sub

    ''' <summary>Sets or clears the plug-in's suspension while a command works.</summary>
    Public Sub SetBusy(value As Boolean)
        IsSuspended = value
    End Sub

    ''' <summary>The gate a command passes before its work: a script run in its place.</summary>
    Public ReadOnly Property CommandGate As New CommandGate()

    ''' <summary>
    ''' Asks for a named number on the command line; the value passed in is the default and is
    ''' kept when the prompt is cancelled.
    ''' </summary>
    Public Shared Function GetParameter(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function

    ''' <summary>Trims a Brep by the bounds of a cutter Brep (BrepOperations.TrimBrepByBounds).</summary>
    Public Shared Function TrimBrep(doc As RhinoDoc, b As Brep, blocks As Brep, extend As Boolean, shortCurve As Boolean) As Brep
        Return TrimBrepByBounds(doc, b, blocks, extend, shortCurve)
    End Function
End Class
End Namespace
