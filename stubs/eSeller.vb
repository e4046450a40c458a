' Stand-in for the licence server's COM control (ProgId eSellerateControl.365), which cannot be had
' here. A licence server's stand-in always refuses: no serial validates or activates, and
' deactivation fails. Only StandardizeSerialNumber does local work.
Imports System.Runtime.InteropServices

Namespace ESELLERATECONTROL365Lib

    <ProgId("eSellerateControl.365")>
    Public Class eSeller

        ''' <summary>The service's answer for a serial it does not know; zero or below is refused.</summary>
        Private Const Refused As Integer = -25000

        Public Function ValidateSerialNumber(ByVal SerialNumber As String, ByVal NameBasedKey As String, ByVal ExtraDataKey As String, ByVal PublisherID As String) As Integer
            Return 0
        End Function

        Public Function ValidateActivation(ByVal PublisherID As String, ByVal ActivationKey As String, ByVal SerialNumber As String) As Integer
            Return Refused
        End Function

        Public Function ActivateSerialNumber(ByVal PublisherID As String, ByVal ActivationKey As String, ByVal SerialNumber As String, ByVal AskUser As Integer) As Integer
            Return Refused
        End Function

        Public Function DeactivateSerialNumber(ByVal PublisherID As String, ByVal ActivationKey As String, ByVal SerialNumber As String, ByRef Time As Object) As Integer
            Return Refused
        End Function

        ''' <summary>No serial was ever activated here: the date of activation is the epoch, 0.</summary>
        Public Function DateActivation(ByVal PublisherID As String, ByVal ActivationKey As String, ByVal SerialNumber As String) As Double
            Return 0
        End Function

        Public Function Today() As Double
            Return Date.Today.ToOADate()
        End Function

        ''' <summary>A serial as it is typed becomes upper case, without spaces, at either end or within.</summary>
        Public Function StandardizeSerialNumber(ByVal SerialNumber As String) As String
            Return SerialNumber.Replace(" ", "").Trim().ToUpperInvariant()
        End Function

    End Class

End Namespace
