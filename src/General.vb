' License authentication outcomes, with Unvalidated as 0, and a choice between hex and Base32
' text.
Imports Microsoft.Win32
Imports System.Management

Friend Enum AuthenticatedLicenseStatus
    Unvalidated
    Unauthenticated
    Valid
    InvalidComputer
    InvalidProduct
    InvalidKey
    InvalidSignature
End Enum
Friend Enum TextEncoding
    Hex
    Base32
End Enum
