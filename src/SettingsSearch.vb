Imports System.CodeDom.Compiler

Partial Friend NotInheritable Class SettingsSearch

End Class
