' Stand-in for the publisher's licence server, which can't be reached from here.
' It always refuses: no product key, activation code or licence record is ever accepted.
Namespace LicenseServer

    Public NotInheritable Class LicenseClient

        Public Const RefusedMessage As String = "The licence server refused the activation."

        Private Sub New()
        End Sub

        ''' <summary>Online activation of a product key, or of an activation code, for a computer.</summary>
        Public Shared Function Activate(sName As String, sTelephone As String, sEmail As String, iLicenseID As Integer,
                                        sLicensePW As String, iComputerID As Integer, sActivationCode As String,
                                        ByRef sMessage As String) As Boolean
            sMessage = RefusedMessage
            Return False
        End Function

        ''' <summary>Whether a stored licence record is valid for this computer.</summary>
        Public Shared Function Verify(iLicenseID As Integer, sLicensePW As String, iComputerID As Integer) As Boolean
            Return False
        End Function

    End Class

End Namespace
