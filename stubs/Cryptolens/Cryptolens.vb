' Stand-in for the licence service's client (SKM.V3, SKM.V3.Models, SKM.V3.Methods,
' Cryptolens.Licensing). No licence server can be reached from here, so every call answers
' as a refusing server would: an error result and no licence key object. It holds no key.

Namespace Cryptolens.Licensing
    ''' <summary>The namespace the program imports; the calls it makes live under SKM.V3.</summary>
    Friend Module Refusal
        Friend Const Message As String = "The licence server cannot be reached: licence refused."
    End Module
End Namespace

Namespace SKM.V3
    Public Class LicenseKey
        Public Property Key As String
        Public Property ProductId As Integer
    End Class

    Public Class DataObject
        Public Property Id As Integer
        Public Property Name As String
        Public Property StringValue As String
        Public Property IntValue As Long

        ''' <summary>Asks the server to lower the counter; the server refuses, so nothing changes.</summary>
        Public Function DecrementIntValue(token As String, decrementValue As Integer, licenseKey As LicenseKey, enableBound As Boolean, lowerBound As Integer) As Boolean
            Return False
        End Function
    End Class

    Public Class DataObjectCollection
        Inherits List(Of DataObject)

        ''' <summary>The object of exactly this name, or Nothing.</summary>
        Public Function [Get](name As String) As DataObject
            Return Me.FirstOrDefault(Function(o) o.Name = name)
        End Function
    End Class
End Namespace

Namespace SKM.V3.Models
    Public Enum ResultType
        Success = 0
        [Error] = 1
    End Enum

    Public Class BasicResult
        Public Property Result As ResultType = ResultType.Error
        Public Property Message As String = Cryptolens.Licensing.Refusal.Message
    End Class

    Public Class RawResponse
        Inherits BasicResult
        Public Property LicenseKey As String
        Public Property Signature As String
    End Class

    Public Class ListOfDataObjectsResult
        Inherits BasicResult
        Public Property DataObjects As New SKM.V3.DataObjectCollection()
    End Class

    Public Class ListDataObjectsToKeyModel
        Public Property Contains As String
        Public Property Key As String
        Public Property ProductId As Integer
    End Class

    Public Class ActivateModel
        Public Property Key As String
        Public Property ProductId As Integer
        Public Property MachineCode As String
        Public Property Sign As Boolean
    End Class

    Public Class DeactivateModel
        Public Property Key As String
        Public Property ProductId As Integer
        Public Property MachineCode As String
    End Class
End Namespace

Namespace SKM.V3.Methods
    ''' <summary>Key calls: the server refuses every activation and deactivation.</summary>
    Public NotInheritable Class Key
        Public Shared Function Activate(token As String, parameters As SKM.V3.Models.ActivateModel) As SKM.V3.Models.RawResponse
            Return New SKM.V3.Models.RawResponse()
        End Function
        Public Shared Function Deactivate(token As String, parameters As SKM.V3.Models.DeactivateModel) As SKM.V3.Models.BasicResult
            Return New SKM.V3.Models.BasicResult()
        End Function
    End Class

    ''' <summary>Data object calls: the server refuses, so the list comes back empty.</summary>
    Public NotInheritable Class Data
        Public Shared Function ListDataObjects(token As String, parameters As SKM.V3.Models.ListDataObjectsToKeyModel) As SKM.V3.Models.ListOfDataObjectsResult
            Return New SKM.V3.Models.ListOfDataObjectsResult()
        End Function
    End Class
End Namespace
