Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
    ''' <summary>
    ''' Rhino identifies the command by this GUID, so changing it registers it as a different
    ''' command.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("c03f27f0-b228-456b-8b51-0c78fdd5c84e")> _
    <CommandStyle(Style.ScriptRunner)>
    Public Class GradeLast
        Inherits Rhino.Commands.Command

        Public Sub New()

            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a refence in a static property.
            _instance = Me
        End Sub

        Private Shared _instance As GradeLast
        ''' <summary>
        ''' Returns Nothing until the constructor has run.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As GradeLast
            Get
                Return _instance
            End Get

        End Property


        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return ("")
            End Get
        End Property

        ''' <summary>
        ''' Grading the last is GradeFootwear's job (its form grades the last and its insole), so
        ''' behind the licence check this runs that command.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
            If BrariRexPlugIn.Instance.CheckLicense() = False Then
                BrariRexPlugIn.Instance.Preview()
                Return Result.Cancel
            End If
            If RhinoApp.RunScript(GradeFootwear.Instance.EnglishName, False) Then Return Result.Success
            Return Result.Failure
        End Function

    End Class

End Namespace
