' Registers a Rhino command that, once CheckLicense returns True, clears IsSuspended and disables
' the parent control of the plug-in's m_UserControl. It then asks the user to pick one object of
' any type through ObjectPicker.SelectObject and shows that object's ObjectId in a message box.
' The shared m_this field is overwritten by every constructor call, so Instance returns the most
' recently constructed command.
Option Explicit
Imports System.Runtime.InteropServices

Namespace BrariRex
<System.Runtime.InteropServices.Guid("6dfd0a20-d7d6-4b93-b44d-af5e51244848")> _
 Public Class GetObjectIDName
    Inherits Rhino.Commands.Command
    Private Shared m_this As GetObjectIDName
    Public Sub New()
        m_this = Me
    End Sub
    Public Shared ReadOnly Property Instance As GetObjectIDName
        Get
            Return m_this
        End Get
    End Property
    Public Overrides ReadOnly Property EnglishName As String
        Get
            Return "GetObjectIDName"
        End Get
    End Property
    Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
        ' When CheckLicense returns False, Preview is called and the command ends with Cancel
        ' before any state is touched.
        If BrariRexPlugIn.Instance.CheckLicense() = False Then
            BrariRexPlugIn.Instance.Preview()
            Return Rhino.Commands.Result.Cancel
        End If
        ' The suspended flag is cleared and the panel's parent disabled before the pick.
        BrariRexPlugIn.Instance.IsSuspended = False
        BrariRexPlugIn.Instance.m_UserControl.Parent.Enabled = False
        Dim ObjectRef As Rhino.DocObjects.ObjRef
        ObjectPicker.SelectObject("Select Object", False, Rhino.DocObjects.ObjectType.AnyObject, ObjectRef)
        ' The check relies on SelectObject leaving ObjectRef as Nothing when no object is chosen;
        ' that path returns Cancel and leaves the parent control disabled.
        If ObjectRef Is Nothing Then
            Return Rhino.Commands.Result.Cancel
        End If
        ' ToString gives the Guid in its standard hyphenated text form.
        MsgBox(ObjectRef.ObjectId.ToString())
        MsgBox("")
        MsgBox("")
        Return Rhino.Commands.Result.Success
    End Function
End Class
End Namespace
