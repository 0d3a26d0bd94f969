' Rhino command that, once the plugin's license check passes, toggles the plugin panel whose id is
' BrariRexPanel.PanelId: a visible panel is closed and a hidden one is opened.
Imports RHINO
Imports BrariRex.BrariRex

Namespace SampleVBPanel
<System.Runtime.InteropServices.Guid("c860595c-3d9a-4106-93e1-5f7246c721cb")> _
Public Class OpenPanel
  Inherits Rhino.Commands.Command

  Shared _instance As OpenPanel
  Public Sub New()
    _instance = Me
  End Sub

  ''' <summary>
  ''' Returns the object last stored by the constructor, which is Nothing until one is built.
  ''' </summary>
  Public Shared ReadOnly Property Instance() As OpenPanel
    Get
      Return _instance
    End Get
  End Property

  Public Overrides ReadOnly Property EnglishName() As String
    Get
      Return "SolnetiaOpenPointsPanel"
    End Get
  End Property

  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
        If Not BrariRexPlugIn.Instance.CheckLicense() Then
            BrariRexPlugIn.Instance.Preview()
            Return Rhino.Commands.Result.Failure
        End If

    ' Toggle the display of the panel.
        Dim panelId As Guid = BrariRexPanel.PanelId
        ' Visibility is read once, and that value alone decides whether to close or open the
        ' panel.
        Dim visible As Boolean = Rhino.UI.Panels.IsPanelVisible(panelId)
        If visible Then
            Rhino.UI.Panels.ClosePanel(panelId)
        Else
            Rhino.UI.Panels.OpenPanel(panelId)
        End If

        Return Rhino.Commands.Result.Success

  End Function
End Class
End Namespace
