''' <summary>
''' Texts of the layer-copy and wall-join steps, kept in the project's resources.
''' </summary>
Friend Module RuntimeText
    ''' <summary>
    ''' Each property looks its text up again on every read, using the current UI culture, and a
    ''' name that is absent from the resources gives Nothing rather than an error.
    ''' </summary>
    Friend ReadOnly Property Bolt_Wall As String
        Get
            Return My.Resources.ResourceManager.GetString("Bolt_Wall")
        End Get
    End Property
    Friend ReadOnly Property Bolt_Wall_End As String
        Get
            Return My.Resources.ResourceManager.GetString("Bolt_Wall_End")
        End Get
    End Property
    Friend ReadOnly Property Layer_layer As String
        Get
            Return My.Resources.ResourceManager.GetString("Layer_layer")
        End Get
    End Property
    Friend ReadOnly Property Layer_error_single As String
        Get
            Return My.Resources.ResourceManager.GetString("Layer_error_single")
        End Get
    End Property
    Friend ReadOnly Property Layer_moved As String
        Get
            Return My.Resources.ResourceManager.GetString("Layer_moved")
        End Get
    End Property
    ''' <summary>
    ''' The resource name must match exactly, including case, because ResourceManager lookups are
    ''' case-sensitive by default.
    ''' </summary>
    Friend ReadOnly Property append_objects As String
        Get
            Return My.Resources.ResourceManager.GetString("append_objects")
        End Get
    End Property
End Module
