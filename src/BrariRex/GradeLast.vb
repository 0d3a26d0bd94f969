Imports Rhino
Imports Rhino.Commands

Namespace BrariRex
    ''' <summary>
    ''' Rhino identifies the command by this GUID, so changing it registers it as a different
    ''' command.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("c03f27f0-b228-456b-8b51-0c78fdd5c84e")> _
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

    End Class

End Namespace
