' Stand-in for the outside licensing library (namespace MelvaZo) that the program's start uses:
' AuthenticatedLicense and AuthenticatedLicenseProvider. The stand-in holds no means to verify a
' licence and never reaches a licence server, so no key, file, setting or date gives a licence.
Imports System.IO

Namespace Global.MelvaZo

    ''' <summary>
    ''' A validated product licence. Only a successful validation creates one, and the stand-in
    ''' validates none, so no instance ever exists.
    ''' </summary>
    Public Class AuthenticatedLicense

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The key the licence was issued under.
        ''' </summary>
        Public ReadOnly Property LicenseKey() As String

        ''' <summary>
        ''' The product code carried by the licence ("30", "60", "90", "120", "365", "SU", "CU").
        ''' </summary>
        Public ReadOnly Property ProductInfo() As String

    End Class

    ''' <summary>
    ''' Reads and validates the product licence.
    ''' </summary>
    Public Class AuthenticatedLicenseProvider

        ''' <summary>
        ''' Returns the licence kept in pLicenseFile when it validates against pParameters, or
        ''' Nothing. The stand-in cannot validate any licence: with no licence file there is nothing
        ''' to retrieve and Nothing is returned (the evaluation takes over); with a file that fails
        ''' validation and pShowInstallForm True, the install form opens and its answer, never a
        ''' licence, is returned.
        ''' </summary>
        Public Function GetLicense(ByVal pParameters As String, ByVal pLicenseFile As String,
                                   ByVal pShowInstallForm As Boolean) As AuthenticatedLicense
            If pShowInstallForm AndAlso File.Exists(pLicenseFile) Then
                Using lForm As New AuthenticatedLicenseInstallForm()
                    Return lForm.ShowDialog(pLicenseFile, Nothing)
                End Using
            End If
            Return Nothing
        End Function

    End Class

End Namespace
