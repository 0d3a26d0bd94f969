Namespace BrariRex
''' <summary>
''' A holder of the current or saved view state.
''' </summary>
Public Class ViewInfo
End Class
End Namespace
