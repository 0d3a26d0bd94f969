''' <summary>
''' Sets the state of Rhino's main window only when that window is a WinForms form; otherwise the
''' call silently does nothing. As an example, 2 maximizes the window.
''' </summary>
Friend NotInheritable Class UiManager
    Friend Shared Sub SetMainFormWindowState(state As Integer)
        Dim main As System.Windows.Forms.Form = TryCast(Rhino.RhinoApp.MainWindow, System.Windows.Forms.Form)
        If main IsNot Nothing Then main.WindowState = CType(state, System.Windows.Forms.FormWindowState)
    End Sub
End Class
