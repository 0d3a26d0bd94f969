''' <summary>
''' Gives Rhino's main window as an IWin32Window. Each of its five functions returns
''' RhinoApp.MainWindow unchanged, so any of them can serve wherever an owner window is passed, such
''' as to a dialog's ShowDialog.
''' </summary>
Friend NotInheritable Class ColorSource
    Friend Shared Function GetColor() As IWin32Window
        Return Rhino.RhinoApp.MainWindow
    End Function
    Friend Shared Function GetCurrent() As IWin32Window
        Return Rhino.RhinoApp.MainWindow
    End Function
    Friend Shared Function GetOwner() As IWin32Window
        Return Rhino.RhinoApp.MainWindow
    End Function
    Friend Shared Function GetValue() As IWin32Window
        Return Rhino.RhinoApp.MainWindow
    End Function
    Friend Shared Function twt() As IWin32Window
        Return Rhino.RhinoApp.MainWindow
    End Function
End Class
