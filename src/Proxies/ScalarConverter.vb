''' <summary>
''' Reads pixel heights: three overloads take the Height of a Windows Forms control, and one takes
''' the height of the active document view's size.
''' </summary>
Friend NotInheritable Class ScalarConverter
    Friend Shared Function Convert(c As Control) As Integer
        Return c.Height
    End Function
    Friend Shared Function GetHeight(c As Control) As Integer
        Return c.Height
    End Function
    Friend Shared Function GetWidth(c As Control) As Integer
        Return c.Height
    End Function
    Friend Shared Function GetWidth(doc As Rhino.RhinoDoc) As Integer
        Return doc.Views.ActiveView.Size.Height
    End Function
End Class

