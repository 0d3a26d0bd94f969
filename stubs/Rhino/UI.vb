' Stand-in for the CAD host's API (RhinoCommon), namespace Rhino.UI: docked panels, each shown in its own window.
Imports System.Drawing
Imports System.Windows.Forms

Namespace Rhino.UI

    Public NotInheritable Class Panels
        Private Shared ReadOnly _types As New Dictionary(Of Guid, Type)
        Private Shared ReadOnly _captions As New Dictionary(Of Guid, String)
        Private Shared ReadOnly _windows As New Dictionary(Of Guid, Form)

        Private Sub New()
        End Sub

        ''' <summary>Registers a panel class; its id is the class's Guid attribute.</summary>
        Public Shared Sub RegisterPanel(plugin As PlugIns.PlugIn, panelType As Type, caption As String, icon As Icon)
            _types(panelType.GUID) = panelType
            _captions(panelType.GUID) = caption
        End Sub

        ''' <summary>The ids of the registered panels (for the host).</summary>
        Public Shared Function GetRegisteredPanelIds() As Guid()
            Return _types.Keys.ToArray()
        End Function

        ''' <summary>Shows the registered panel in a window, creating the panel the first time.</summary>
        Public Shared Sub OpenPanel(panelId As Guid)
            If IsPanelVisible(panelId) Then
                _windows(panelId).Activate()
                Return
            End If
            Dim t As Type = Nothing
            If Not _types.TryGetValue(panelId, t) Then
                RhinoApp.WriteLine("No panel registered with id " & panelId.ToString())
                Return
            End If
            Dim panel As Control = DirectCast(Activator.CreateInstance(t), Control)
            Dim window As New Form()
            window.Text = _captions(panelId)
            ' A panel left at a control's default size gets the room the host gives a docked panel: a side bar as tall as its main window.
            window.ClientSize = If(panel.Size.IsEmpty OrElse panel.Size = New UserControl().Size, New Size(300, Screen.PrimaryScreen.WorkingArea.Height), panel.Size)
            panel.Dock = DockStyle.Fill
            window.Controls.Add(panel)
            AddHandler window.FormClosed, Sub() _windows.Remove(panelId)
            _windows(panelId) = window
            window.Show()
        End Sub

        Public Shared Sub ClosePanel(panelId As Guid)
            Dim window As Form = Nothing
            If _windows.TryGetValue(panelId, window) Then
                ' Mono ignores Close on a disabled window; the host closes a panel whatever its state.
                window.Enabled = True
                window.Close()
            End If
        End Sub

        Public Shared Function IsPanelVisible(panelId As Guid) As Boolean
            Return _windows.ContainsKey(panelId)
        End Function
    End Class

    ''' <summary>The host's dialogs (none is called; the plug-in imports the class).</summary>
    Partial Public NotInheritable Class Dialogs
        Private Sub New()
        End Sub
    End Class

End Namespace
