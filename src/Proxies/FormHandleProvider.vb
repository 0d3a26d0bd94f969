''' <summary>
''' Give code outside MainForm static access to two of its buttons. Both FormHandleProvider methods
''' return _button9, and FormHandleProvider2.GetHandle returns _button4.
''' </summary>
Friend NotInheritable Class FormHandleProvider
    Friend Shared Function GetControl(f As MainForm) As System.Windows.Forms.Button
        Return f._button9
    End Function
    Friend Shared Function GetOwner(f As MainForm) As Button
        Return f._button9
    End Function
End Class
Friend NotInheritable Class FormHandleProvider2
    Friend Shared Function GetHandle(f As MainForm) As Button
        Return f._button4
    End Function
End Class
