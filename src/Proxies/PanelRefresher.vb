''' <summary>
''' Both overloads call UpdateLayerVisibility on a plug-in's m_UserControl. The parameterless
''' overload goes through BrariRexPlugIn.Instance, so Instance and its m_UserControl must be set
''' before it is called.
''' </summary>
Friend NotInheritable Class PanelRefresher
    Friend Shared Sub Refresh(p As BrariRex.BrariRexPlugIn)
        p.m_UserControl.UpdateLayerVisibility()
    End Sub
    Friend Shared Sub Refresh()
        BrariRex.BrariRexPlugIn.Instance.m_UserControl.UpdateLayerVisibility()
    End Sub
End Class
