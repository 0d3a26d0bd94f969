''' <summary>
''' Both overloads set FilterIndex, which counts filters from 1. A SaveFileDialog argument binds to
''' the second overload, with the same effect.
''' </summary>
Friend NotInheritable Class FileDialogFilterSetter
    Friend Shared Sub SetFilter(d As System.Windows.Forms.FileDialog, index As Integer)
        d.FilterIndex = index
    End Sub
    Friend Shared Sub SetFilter(ByVal dialog As SaveFileDialog, ByVal index As Integer)
        dialog.FilterIndex = index
    End Sub
End Class
