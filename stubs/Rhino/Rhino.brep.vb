' Stand-in for RhinoCommon (Rhino): the application's message pump and command history.
Namespace Rhino

    Public Partial Class RhinoApp
        ''' <summary>Lets pending window messages run.</summary>
        Public Shared Sub Wait()
            System.Windows.Forms.Application.DoEvents()
        End Sub
        ''' <summary>The stand-in's history is the console, which it does not clear.</summary>
        Public Shared Sub ClearCommandHistoryWindow()
        End Sub
    End Class

End Namespace
