Imports Rhino
Imports Rhino.Commands
Imports System.Windows.Forms

Namespace BrariRex

    ''' <summary>
    ''' Opens the folder watcher window. The command does not check the licence.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("74516B50-5C59-480A-B25E-C3C726D0C789")> _
    <CommandStyle(Style.ScriptRunner)> _
    Public Class OpenFolderWatcher
        Inherits Command
        ''' <summary>
        ''' Public constructor
        ''' </summary>
        Public Sub New()
            ' Rhino only creates one instance of each command class defined in a
            ' plug-in, so it is safe to store a reference in a static property.
            _instance = Me
        End Sub
        ''' <summary>
        ''' The only instance of this command.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As OpenFolderWatcher
            Get
                Return _instance
            End Get
        End Property
        Private Shared _instance As OpenFolderWatcher
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return "OpenFolderWatcher"
            End Get
        End Property


        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
            Dim MyWatcher As FolderWatcher

            ' Every run creates a new modeless window, so running the command twice opens two
            ' watchers.
            MyWatcher = New FolderWatcher
            ' Passing the main window as owner keeps the watcher above Rhino and minimizes it with
            ' Rhino.
            MyWatcher.Show(Rhino.RhinoApp.MainWindow())

            RunCommand = Rhino.Commands.Result.Success

            Return RunCommand
        End Function

    End Class
End Namespace
