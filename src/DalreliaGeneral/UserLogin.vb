' Holds a login name, a password and a remember-me choice.
Namespace DalreliaGeneral
    <Serializable()> Public Structure UserLogin
        Public Name As String
        Public Password As String
        Public RememberMe As Boolean
    End Structure
End Namespace
