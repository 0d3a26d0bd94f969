''' <summary>
''' Calls the named member late-bound through CallByName, with kind choosing a method call, a get or
''' a set.
''' </summary>
Friend NotInheritable Class MemberInvoker
    Friend Shared Function Invoke(o As Object, name As String, kind As CallType, args As Object()) As Object
        Return Interaction.CallByName(o, name, kind, args)
    End Function
End Class
