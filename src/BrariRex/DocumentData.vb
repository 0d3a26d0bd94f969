Namespace BrariRex
''' <summary>
''' The ids of the document objects the plug-in's data is linked to when a document is read: the
''' object named BrariRexSetting and the first object named BrariRexInsert.
''' </summary>
Public Class DocumentData

    Public Property SettingObjectId As Guid
    Public Property InsertObjectId As Guid

    Public Sub LastDataArchiveSet(id As Guid)
        SettingObjectId = id
    End Sub

    Public Sub InitialInsertCode(id As Guid)
        InsertObjectId = id
    End Sub

End Class
End Namespace
