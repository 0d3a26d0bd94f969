Imports System.Net.NetworkInformation
Imports System.Security.Cryptography
Imports System.Text
Imports Rhino

Namespace BrariRex
''' <summary>
''' The plug-in's licensing helpers: this machine's fingerprint, the access token and the licensing
''' log that the activation writes and DetectbravoTorEdition shows.
''' </summary>
Friend Module PrivatebravoTorFunctionality

    ''' <summary>
    ''' True also shows the licensing log in a message box.
    ''' </summary>
    Friend ShowLogBox As Boolean = False

    Friend Const NotValidatedLicenseText As String = "The licence is not validated on this computer."

    Private ReadOnly LogText As New StringBuilder()

    ''' <summary>
    ''' The access token is the hidden entry that DeactivatebravoTor reads as its access token.
    ''' </summary>
    Friend ReadOnly Property Token As String
        Get
            Return StringTable.GetString(19481)
        End Get
    End Property

    ''' <summary>
    ''' SHA-256 of this machine's name, processor count, system version and network addresses.
    ''' </summary>
    Friend Function GetHardwareFingerPrint() As String
        Dim machine As New StringBuilder()
        machine.Append(Environment.MachineName).Append("|"c).Append(Environment.ProcessorCount).Append("|"c).Append(Environment.OSVersion.VersionString)
        For Each address As String In NetworkInterface.GetAllNetworkInterfaces().Where(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback).Select(Function(n) n.GetPhysicalAddress().ToString()).OrderBy(Function(a) a)
            machine.Append("|"c).Append(address)
        Next
        Using sha As SHA256 = SHA256.Create()
            Dim fingerPrint As String = BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(machine.ToString()))).Replace("-", "")
            WriteLog("Machine code: " & fingerPrint)
            Return fingerPrint
        End Using
    End Function

    Friend Sub WriteLog(ByVal line As String)
        LogText.AppendLine(line)
    End Sub

    ''' <summary>
    ''' The licensing log written since it was last logged.
    ''' </summary>
    Friend Function WriteHalfLogInformation() As String
        Return LogText.ToString()
    End Function

    Friend Sub ShowLogMessageBox(ByVal text As String)
        MsgBox(text, MsgBoxStyle.OkOnly, "BrariRex")
    End Sub

    ''' <summary>
    ''' Writes the licensing log to the command line and starts a new one.
    ''' </summary>
    Friend Sub LogLicensingInformation()
        RhinoApp.WriteLine(WriteHalfLogInformation())
        LogText.Clear()
    End Sub

End Module
End Namespace
